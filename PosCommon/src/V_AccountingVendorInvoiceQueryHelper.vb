Imports Microsoft.VisualBasic
Imports GalriVik

''' <summary>
''' Appends search criteria for vendor invoice rows to m_DataQuery, which comes from
''' BaseQueryHelper. Every SetWhere call adds at most one criterion and nothing here removes one, so
''' calling two setters on the same column gives two criteria. Most setters silently add nothing
''' when the input fails their guards, and the caller gets no signal that a filter was dropped.
''' </summary>
Public Class V_AccountingVendorInvoiceQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' The constructor only forwards to BaseQueryHelper and declares no fields, so any setup that
    ''' m_DataQuery needs before the setters run has to happen in the base constructor.
    ''' </summary>
    Public Sub New()
        ' Visual Basic requires MyBase.New to be the first statement of a constructor, so no code
        ' in this class can run before the base object is built.
        MyBase.new()
    End Sub


    ''' <summary>
    ''' Numeric equality filter. Input is skipped when it is Nothing, blank or whitespace, not
    ''' numeric, or numerically zero. For example, "42" adds 42D, while "0", "0.00", "abc" and "   "
    ''' add nothing. A caller therefore cannot match an ID of zero through this method. Use the
    ''' GreaterThan or IsNull setters to reach such rows.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(ByVal value As String)
        ' The order of the guards matters. The Nothing test runs before .Trim so Trim is never
        ' called on a null reference. IsNumeric runs before CDbl so CDbl never sees text it cannot
        ' convert. AndAlso stops at the first failing test.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted to Decimal so it matches the "Decimal" type named with it. A
            ' numeric string beyond Decimal range, such as "1E30", passes IsNumeric and the CDbl
            ' test but makes CDec throw OverflowException.
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this accepts zero, so "0" adds "greater than 0". The string is handed over as
    ''' received rather than converted with CDec, so any numeric conversion happens inside
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        ' This guard has no zero test, so "0", "-3" and "2.5" all pass. Whitespace-only text still
        ' fails at the Trim test, before IsNumeric is ever called.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike the Equals setter, this passes the raw string as the value. The sign or
            ' decimal point the caller typed reaches AddCriteria unchanged, along with the
            ' "Decimal" type name it must convert by.
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' This takes no input. String.Empty only fills the value argument, because an IsNull test has
    ''' no operand.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        ' There is no guard, so each call appends another IsNull criterion for this column even
        ' when an identical one is already present.
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Item IDs follow the account-ID rules. "15" adds a Decimal equal to 15, while "0", "-0",
    ''' blank or non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_Equals(ByVal value As String)
        ' CDbl is used only to test for zero, and the stored value comes from CDec on the next
        ' line. A fraction such as "0.5" is therefore nonzero here and is kept as 0.5D rather than
        ' rounded to an integer ID.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' This passes an already typed Decimal. The GreaterThan setter for the same column
            ' passes text, so AddCriteria receives different value types for one column depending
            ' on the operator.
            m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric text, including zero and negatives. "0" adds "Debit_Accounting_Item_ID
    ''' greater than 0", and "-1" adds a bound below zero.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' As in the other GreaterThan setters, no CDec runs here, so an out-of-range numeric
            ' string reaches AddCriteria instead of failing in this class.
            m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and has no guard, so this kind of setter appends a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_IsNull()
        ' An Equals call with blank or zero text adds nothing, so this is the setter that reaches
        ' rows where the item ID is null.
        m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same guards as the other numeric Equals setters. "12.50" adds 12.5D, but "0" or "0.00" adds
    ''' nothing, so this setter cannot find invoices with a zero amount.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' For "12.50", the Nothing and Trim tests pass, IsNumeric is True, and CDbl gives 12.5,
        ' which is not 0, so CDec adds 12.5D. For "-12.50" the same path adds -12.5D.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The match is exact on the Decimal. "12.5" and "12.50" both add a value equal to
            ' 12.5, but neither matches a stored 12.499.
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Negative input passes IsNumeric, so "-5" adds "Amnt_NR greater than -5". Zero is accepted
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        ' The guard is the shared numeric test without the zero check. An empty string stops at
        ' IsNullOrEmpty and Nothing stops at the first test, so neither reaches IsNumeric.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text goes through exactly as typed, so the bound is whatever AddCriteria makes
            ' of the string under the "Decimal" type name.
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input. Rows with a null amount are reached only here, because every string setter
    ''' for Amnt_NR drops blank input.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Batch IDs follow the numeric Equals rules. "3" and "3.0" both add a Decimal equal to 3, and
    ''' "0" or text such as "B3" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The Decimal conversion happens here, after all guards have passed. A numeric string
            ' beyond the Decimal range therefore throws from this line rather than being skipped.
            m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Only Equals excludes zero, so "0" here adds "Accounting_Batch_ID greater than 0".
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Passing the string keeps this setter free of CDec, so it does not throw on numeric
            ' text that is too large for a Decimal.
            m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Pairs with the Equals setter, which cannot ask for a null batch because blank text is
    ''' dropped before any criterion is built.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Text equality filter. Whitespace-only input is skipped, but the value is passed untrimmed.
    ''' For example, " ABC" is compared with its leading space. This differs from EqualsNoCase only
    ''' in leaving off the final True argument.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
        ' The Nothing test must come first. Without it, value.Trim would throw
        ' NullReferenceException for a Nothing argument instead of quietly adding nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value keeps its original spacing and letter case. "Y" and "y" are passed as
            ' different strings, and whether they match is decided inside AddCriteria.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the last argument, the same flag that
    ''' EqualsNoCase passes. Any case treatment therefore matches EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
        ' A single character such as "N" passes the blank check and is a valid Contains filter.
        ' Only whitespace-only input is dropped.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The fragment is passed untrimmed, so "Y " with a trailing space asks for values beginning
    ''' with "Y" followed by a space.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Contains. A Nothing value returns silently here rather than raising an error.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the _Equals operator with the trailing True flag. A caller who needs a null test must
    ''' use the IsNull setter, because blank input here adds nothing.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the match type from a short code. "C" means contains. "E" or an empty code means
    ''' exact without the final flag. "SW" means starts with, "EW" means ends with, and "ENC" means
    ''' equals with the True flag. Any other code adds no criterion and raises no error. A blank
    ''' value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Imported_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before QueryOption is looked at, so the code is never read when the
        ' value is blank.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' In Visual Basic, comparing Nothing with "" using = gives True, so a Nothing
            ' QueryOption also takes the exact branch below.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' This matches rows where the column is null. It takes no input, and String.Empty only fills
    ''' the value argument.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        ' The "String" type name is passed only so the signature matches the other calls. The
        ' IsNull operator makes no use of the empty value.
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Follows the same rules as the Imported_YN text setters: blank input is skipped and the value
    ''' is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Equals(ByVal value As String)
        ' Debit_Account_TX follows the shared text guard. "4000" is passed as the string "4000",
        ' and no numeric check is made even if the column holds account numbers.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Leading or trailing spaces in value are kept, so " 4000" and "4000" are different
            ' filters for this exact test.
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on this column keeps the fragment as given. "400" is sent as is and can match any
    ''' account text that holds those characters, depending on AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith is useful for prefix-coded account text. "4" asks for values that begin with "4",
    ''' and blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith gets the same True flag as Contains and StartsWith, so all three pattern setters on
    ''' this column share one case rule.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Exact match with the True flag. Compared with the Equals setter above, only the final
    ''' argument changes, and the column, operator and guard are the same.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN. An unknown code adds nothing, and Nothing or
    ''' "" gives the exact match.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX(ByVal value As String, ByVal QueryOption As String)
        ' Each call adds at most one criterion, so "C" plus a later "SW" call on the same column
        ' leaves two Debit_Account_TX criteria in m_DataQuery.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is tested before the value is used. For "C" and a value of "40", a Contains
            ' criterion on "40" is added with the True flag.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds rows with no debit account text. Blank input to the other Debit_Account_TX setters
    ''' cannot express this.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Debit names are matched as text with no trimming. "Smith " with a trailing space is compared
    ''' including that space.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Four arguments, with no trailing flag. This is the only plain text setter for
            ' Debit_Name_TX that leaves the flag off.
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains is the usual choice for partial names. "mit" is passed unchanged, with the same
    ''' True flag the other pattern setters use.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A prefix search. "Sm" adds "Debit_Name_TX starts with Sm", and blank or whitespace-only text
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' A suffix search. The fragment is not trimmed, so a trailing space becomes part of the
    ''' suffix.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' An exact comparison with the True flag. The guard, column name and operator are the same as
    ''' in SetWhere_Debit_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN. An empty code never reaches the "ENC"
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value skips the whole code switch. No criterion is added and QueryOption is not
        ' examined.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' For "C" with value "mit", the result is the same single Contains criterion that
            ' SetWhere_Debit_Name_TX_Contains("mit") would add.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always reaches AddCriteria, because this setter takes no input to check.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Debit item text follows the shared text rules. A code such as "ITM-7" is compared as a
    ''' string, punctuation included.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' With no trailing flag, this is the exact test of the pair. EqualsNoCase below sends
            ' the same arguments plus True.
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The Contains fragment "7" matches wherever that character appears in the text, as
    ''' AddCriteria interprets Contains.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith such as "ITM" narrows the filter to one prefix family, and the value is passed
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with the fragment as given. Whitespace-only fragments are rejected by the Trim
    ''' test.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This exact test carries the True flag. An empty string is rejected by IsNullOrEmpty even
    ''' before Trim matters.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX(ByVal value As String, ByVal QueryOption As String)
        ' The same switch as the other combined setters, keyed on the exact code strings "C", "E",
        ' "SW", "EW" and "ENC".
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Each branch makes one AddCriteria call, so a single call to this method never adds
            ' more than one criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rows whose Debit_Item_TX is null are selected by this setter alone. The string setters drop
    ''' blank input.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Item_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Debit item names use the text guard. "Widget" is sent as typed, with its capital letter.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact text test, with no trailing flag.
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on item names, with the True flag. A fragment like "idg" matches inside longer
    ''' names as AddCriteria defines it.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith with the fragment untrimmed. "Wid" and "Wid " are different prefixes.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on item names. Blank text adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag, the same call shape as every other EqualsNoCase setter in
    ''' this class.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The guard on value is identical to the single-operator setters, so blank input never
        ' reaches any branch.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is checked first, and codes are compared as whole strings, so "CE" matches none
            ' of the branches.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Needs no argument. String.Empty satisfies the value parameter, and the IsNull operator makes
    ''' no use of it.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Department IDs use the numeric rules. "7" adds 7D, while "0" or non-numeric text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)
        ' For "7", IsNumeric and CDbl pass and 7D is added. For "0.0", CDbl gives 0 and the guard
        ' stops. For "D7", IsNumeric is False and CDbl never runs.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec here follows the current culture, the same as IsNumeric and CDbl in the guard,
            ' so a value that passed the guard is parsed by the same rules.
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes, so "0" adds "Debit_Accounting_Dept_ID greater than 0". Negative bounds are
    ''' accepted as well.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The string is forwarded without conversion, so this setter cannot throw from CDec
            ' even for very large numeric text.
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input. Rows with no department ID can only be filtered through this setter, because
    ''' Equals skips blank text.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Department text uses the shared text guard. Note the separate numeric
    ''' Debit_Accounting_Dept_ID setters above, which use Decimal and drop zero.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact text test. "0" is a valid filter here, unlike in the numeric department-ID
            ' Equals setter.
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on department text, with the True flag and the fragment untrimmed.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on department text. A fragment of spaces only is rejected by the Trim test.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on department text, with the same guard and flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag. The four-argument Equals setter above differs only in
    ''' that flag.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard gates the whole switch. A valid code with blank text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" maps to the same call as SetWhere_Debit_Dept_TX_Contains, so the two entry
            ' points give identical criteria.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No guard, so every call appends an IsNull criterion for Debit_Dept_TX.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The invoice ID is compared as a number. For example, "00123" becomes 123D, so leading zeros
    ''' do not matter here, unlike the text field Vendor_Invoice_No_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_Equals(ByVal value As String)
        ' "00123" passes IsNumeric, CDbl gives 123, which is not 0, and CDec adds 123D. "0" and
        ' "000" both give 0 and are skipped.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The converted Decimal is what gets compared, so any formatting in the input, such as
            ' leading zeros, is gone before AddCriteria sees it.
            m_DataQuery.AddCriteria("Vendor_Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted, so "0" adds "Vendor_Invoice_ID greater than 0".
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_GreaterThan(ByVal value As String)
        ' The guard accepts any numeric text, so a negative or fractional bound such as "-1" or
        ' "10.5" is passed on.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text is not converted here. "00123" reaches AddCriteria as the string "00123",
            ' while the Equals setter sends 123D for the same input.
            m_DataQuery.AddCriteria("Vendor_Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with a null invoice ID. Blank or zero input to Equals cannot express this.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Terms IDs use the numeric rules. A zero ID cannot be matched through Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_Equals(ByVal value As String)
        ' For "30", CDec adds 30D. For "0", the zero test stops the call, so a terms ID of zero
        ' needs GreaterThan or IsNull.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDbl in the guard and CDec here parse the same text twice. Both follow the current
            ' culture, so they agree on which characters are separators.
            m_DataQuery.AddCriteria("Ref_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The numeric guard without the zero test. "0" adds "Ref_Terms_ID greater than 0".
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The string is forwarded as typed, so conversion to the "Decimal" type happens in
            ' AddCriteria rather than in this class.
            m_DataQuery.AddCriteria("Ref_Terms_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, and every call adds one IsNull criterion for Ref_Terms_ID.
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Remit-to name is text. Blank input is skipped and the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_Equals(ByVal value As String)
        ' The Nothing test runs first because value.Trim would throw on a null reference. AndAlso
        ' makes sure Trim is never reached in that case.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact text test, with no trailing flag. A name with doubled inner spaces is
            ' compared with those spaces, since only the guard trims.
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on the remit-to name, with the True flag. A fragment like "Supply" is sent
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on the remit-to name. Blank or whitespace-only input adds no criterion and raises
    ''' no error.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the remit-to name, with the fragment untrimmed.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag, the same shape as the other EqualsNoCase setters.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The guard is checked once and the code is then matched against exact strings. An
        ' unrecognised code falls out of the switch.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives the same criterion as SetWhere_Remit_To_Name_TX_Contains with the same
            ' value.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds invoices with no remit-to name. Blank input to the text setters cannot express this.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Remit_To_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Remit-to address IDs use the numeric rules. "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Address_ID_Equals(ByVal value As String)
        ' For "12", CDec adds 12D. For "0" or "-0", CDbl gives 0 and nothing is added. For "A12",
        ' IsNumeric is False.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A fractional string such as "12.5" is not rejected. It is added as 12.5D even though
            ' the column is named as an ID.
            m_DataQuery.AddCriteria("Remit_To_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The numeric guard without the zero test. "0" adds "Remit_To_Address_ID greater than 0".
    ''' </summary>
    Public Sub SetWhere_Remit_To_Address_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw text is passed, so "12" goes through as the string "12" with the "Decimal"
            ' type name.
            m_DataQuery.AddCriteria("Remit_To_Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input. Invoices without a remit-to address ID are reached only here.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Address_ID_IsNull()
        m_DataQuery.AddCriteria("Remit_To_Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Free-text comments use the shared text guard. The value is passed untrimmed, with its case
    ''' preserved.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' An exact match on a free-text field needs the whole stored text, spacing included.
            ' The combined setter's "C" code is the way to search within it.
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the True flag. A word such as "late" is sent unchanged.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on comments. Blank or whitespace-only text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on comments, with the fragment untrimmed, so a trailing space in the input becomes
    ''' part of the suffix.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag. The guard and operator are the same as the Equals
    ''' setter's.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN. For free-text comments, "C" is the code that
    ''' finds a word anywhere in the field.
    ''' </summary>
    Public Sub SetWhere_Comments_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard wraps the switch, so a blank comment filter never reaches the code
        ' tests.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects invoices whose comment column is null. Blank input to the text setters adds nothing
    ''' instead.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_IsNull()
        m_DataQuery.AddCriteria("Comments_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The date is parsed with CDate, which follows the current culture's date format. IsDate is
    ''' checked first so CDate does not throw on unparseable text. No TruncDate flag is set here,
    ''' unlike SetWhere_Due_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Equals(ByVal value As String)
        ' IsDate and CDate both follow the current culture, so the same text can be read with day
        ' and month swapped under a different regional setting.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The criterion carries whatever time CDate parsed. Text with only a date gives
            ' midnight of that day, and no truncation flag is passed.
            m_DataQuery.AddCriteria("Due_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This overload passes True for TruncDateField, so a two-argument call always truncates.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards to the three-argument overload below, so both overloads share one set of
        ' branching rules.
        SetWhere_Due_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Both bounds valid: adds a Between criterion from StartValue to EndValue. Only StartValue
    ''' valid: adds an Equals criterion on that date. StartValue blank or not a date: adds nothing,
    ''' even when EndValue is a valid date. The start is not checked to be no later than the end.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for Nothing before Trim. EndValue goes straight to IsDate,
        ' which returns False for Nothing and so sends control to the single-date branch.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' AndAlso stops after IsDate(StartValue) when the start is not a date. The ElseIf
            ' below then re-tests StartValue and also fails, so nothing is added.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Fills the fields of the object that NewQueryCriteria returns. TruncDate is taken
                ' from the caller rather than fixed.
                With m_DataQuery.NewQueryCriteria
                    ' The column name is set by hand here, because this path builds the criterion
                    ' through NewQueryCriteria instead of calling AddCriteria.
                    .colname = "Due_DT"
                    ' CDate runs only after IsDate accepted StartValue, so it does not throw for
                    ' unparseable text.
                    .value = CDate(StartValue)
                    ' Endvalue is set only on this branch. The single-date branch below leaves it
                    ' unset.
                    .Endvalue = CDate(EndValue)
                    ' A Between criterion takes both .value and .Endvalue, so the start and end
                    ' are stored in that order, as given by the caller.
                    .op = DataqueryOps.Between
                    ' With the two-argument overload, this is always True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Reached when EndValue is Nothing, blank or unparseable. A start-only range
                ' becomes an equality test on StartValue.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Due_DT"
                    .value = CDate(StartValue)
                    ' The _Equals operator on the start date, with the caller's truncation choice
                    ' taken from TruncDateField.
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' This branch names the data type explicitly. Each property set here is
                    ' applied to the one object that NewQueryCriteria returned, because With
                    ' evaluates its expression once.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on a date with truncation always on. This is the same criterion the Range method
    ''' builds when only a start date is given and TruncDateField is True.
    ''' </summary>
    Public Sub SetWhere_Due_DT_DateTrunc(ByVal value As String)
        ' The same guard as SetWhere_Due_DT_Equals. The difference is that the criterion is built
        ' through NewQueryCriteria, which exposes the TruncDate field.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Due_DT"
                ' CDate runs only after IsDate accepted the text, so this line does not throw for
                ' unparseable input.
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' Fixed at True, unlike the Range overloads, which take the flag from the caller.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' This takes a Date rather than a string, so there is no parsing or blank check. In Visual
    ''' Basic, passing Nothing gives Date.MinValue, which yields "greater than Date.MinValue".
    ''' </summary>
    Public Sub SetWhere_Due_DT_GreaterThan(ByVal value As Date)
        ' A Date parameter cannot hold unparseable text, so there is no guard. Every call appends
        ' a strict greater-than bound.
        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' This matches rows with no due date. String.Empty only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Due_DT_IsNull()
        ' No input is needed. Rows with a null due date are reachable only through this setter.
        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Vendor PO text. Blank input is skipped and the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_Equals(ByVal value As String)
        ' Vendor PO text uses the shared text guard. A PO such as "PO-0042" keeps its leading
        ' zeros and punctuation.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact text test, without the trailing flag.
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the True flag. "0042" matches inside longer PO strings as AddCriteria defines
    ''' Contains.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith, with the fragment untrimmed. "PO-" restricts the filter to that prefix.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the PO text. Whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag, in the same call shape as the other EqualsNoCase setters.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the switch. A blank PO adds nothing, whatever the code.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives the same criterion as SetWhere_Vendor_PO_TX_Contains called with the same
            ' value.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects invoices with no vendor PO text.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_PO_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Invoice_DT follows the same rules as Due_DT. The date is parsed by CDate only after IsDate
    ''' accepts it, and no truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Equals(ByVal value As String)
        ' The guard and parsing are the same as for Due_DT. Unparseable text is dropped by IsDate
        ' before CDate can throw.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The time part CDate parses is kept. A date with no time compares as midnight, with
            ' no truncation flag passed.
            m_DataQuery.AddCriteria("Invoice_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This overload defaults TruncDateField to True, as SetWhere_Due_DT_Range does.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with TruncDateField set to True, so the two-argument form always truncates.
        SetWhere_Invoice_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branching as SetWhere_Due_DT_Range. A blank or unparseable start adds nothing. A valid
    ''' start with a missing or invalid end becomes an equality test on the start date.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue gets the Nothing and Trim tests. EndValue reaches IsDate directly, and
        ' IsDate returns False for Nothing.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both bounds must parse for the Between branch. If either fails, control moves to the
            ' single-date test on StartValue.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Invoice_DT"
                    ' StartValue is stored as the lower bound exactly as given. The end is not
                    ' compared with it.
                    .value = CDate(StartValue)
                    ' CDate on EndValue runs only after IsDate accepted it on the line above.
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' A valid start with a missing or invalid end lands here and becomes an equality
                ' test on the start date.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Invoice_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    ' The caller's truncation choice is applied to the single-date test as well as
                    ' to Between.
                    .TruncDate = TruncDateField
                    ' The single-date branch names "DateTime" explicitly, in the same way as the
                    ' DateTrunc setters.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Invoice_DT with truncation always on.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_DateTrunc(ByVal value As String)
        ' The guard is identical to SetWhere_Invoice_DT_Equals. Only the way the criterion is
        ' built differs.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Invoice_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' Fixed at True. Compare SetWhere_Invoice_DT_Range, where TruncDate comes from the
                ' caller.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' This takes a Date directly, with no validation. Passing Nothing gives Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_GreaterThan(ByVal value As Date)
        ' Every call appends a bound, because a Date argument needs no parsing and there is no
        ' guard.
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Selects invoices with a null Invoice_DT.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_IsNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Vendor IDs use the numeric rules. "0", blank or non-numeric input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' For "501", CDec adds 501D. For "0", "0.00" or "-0", CDbl gives 0 and nothing is added,
        ' so a vendor ID of zero is not reachable through this setter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The Decimal conversion happens after the guards. Text beyond the Decimal range makes
            ' CDec throw here instead of being skipped.
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so "0" adds "Vendor_ID greater than 0".
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        ' The numeric guard without the zero test. "-1" and "0" are both accepted as bounds.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string is passed, and AddCriteria receives it with the "Decimal" type name.
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input. Invoices without a vendor ID are found only through this setter.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Although named as an ID, this column is filtered as text with no numeric check. Unlike the
    ''' Decimal ID setters, "0" is a valid filter here and leading zeros are kept.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        ' There is no IsNumeric check, so "LNK-9" and "0009" are both accepted, and "0009" stays
        ' distinct from "9".
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact text test, without the trailing flag.
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the True flag. A fragment such as "9" can match many link values.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on the link text, with the fragment untrimmed.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the link text. Whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        ' The value guard gates the switch, so blank input adds nothing for any code.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives the same criterion as SetWhere_Accounting_Link_ID_Contains called with the
            ' same value.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with a null Accounting_Link_ID. Blank input to the text setters cannot express
    ''' this.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Address text. Blank input is skipped and the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        ' Address text uses the shared guard. The value keeps its inner and outer spacing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' An exact match requires the whole stored address text. A partial fragment needs
            ' Contains or StartsWith.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the True flag. A fragment like "Oak" is sent unchanged.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on the address. A house-number prefix is compared as text, not as a number.
    ''' </summary>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the address, with the fragment untrimmed.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN. "C" finds a fragment such as a street name
    ''' anywhere in the field.
    ''' </summary>
    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the code is examined.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes must match exactly, so "c" or " C" adds nothing under a case-sensitive
            ' comparison.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with a null address.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' City text uses the shared guard, and the value is passed as typed.
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact test, without the trailing flag.
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on city, with the True flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on city. A prefix such as "San" is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on city. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard comes first. A blank city adds nothing whatever the code.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" maps to the same call as SetWhere_City_TX_Contains.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with no city.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' State text is compared as the string given. A two-letter code and a full state name are
    ''' different filters.
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact test, without the trailing flag.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on state, with the True flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on state, with the fragment untrimmed.
    ''' </summary>
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on state. Whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard wraps the switch.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives the Contains criterion with the True flag.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with a null state.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' ZIP is text, so leading zeros are significant, and "SW" can match on a prefix. The value is
    ''' passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact test, without the trailing flag. A five-character and a nine-digit postal
            ' string are different values here.
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on ZIP text, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith suits postal prefixes. "021" keeps its leading zero because the value is never
    ''' converted to a number.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on ZIP text, with the fragment untrimmed.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the code is examined.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives the same criterion as SetWhere_Zip_TX_Contains.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with no ZIP text.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Country text uses the shared guard. An abbreviation and a full name are different filters.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact test, without the trailing flag.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on country, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on country, with the fragment untrimmed.
    ''' </summary>
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on country. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard gates the switch.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" maps to the same call as SetWhere_Country_TX_Contains.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with no country.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Name_TX is a separate column from Debit_Name_TX and Remit_To_Name_TX, and each has its own
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact test, without the trailing flag.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Name_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Name_TX, with the fragment untrimmed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Name_TX. Whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs first, and the code is read only for non-blank input.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives the same criterion as SetWhere_Name_TX_Contains.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with a null Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Like Accounting_Link_ID, this is filtered as text. There is no numeric check and zero is not
    ''' excluded.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact text test. "0" and "00" are accepted and stay distinct, unlike in the
            ' Decimal ID setters.
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the True flag, and the fragment is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on the terms link text.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the terms link text. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        ' The value guard wraps the switch.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives the same criterion as SetWhere_Terms_Accounting_Link_ID_Contains.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with a null Terms_Accounting_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The vendor's invoice number is text, so "00123" and "123" are different filters. Compare
    ''' Vendor_Invoice_ID, where both become 123D.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The exact text test, without the trailing flag. The invoice number keeps its spacing
            ' and letter case.
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the True flag. "123" can match "00123" and "A123-B" alike, as AddCriteria
    ''' defines Contains.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on the invoice number. "00" keeps its zeros, because the value stays text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the invoice number, with the fragment untrimmed.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The exact test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Imported_YN. An unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the code switch.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives the same criterion as SetWhere_Vendor_Invoice_No_TX_Contains.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects rows with no vendor invoice number. Blank input to the text setters cannot express
    ''' this.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
End Class
