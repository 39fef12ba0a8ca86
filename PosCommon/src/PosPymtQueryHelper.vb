' Turns caller-supplied filter text into column criteria on the inherited m_DataQuery for a
' payments table whose default ordering column is Pymt_ID. Every SetWhere method first checks its
' input. If the input passes, the method hands m_DataQuery a column name, a value, a data-type
' label ("Decimal", "String" or "DateTime") and an operator from DataqueryOps. Input that fails
' the checks is dropped without an error, so a blank search field simply adds no filter. Numeric
' columns offer Equals, GreaterThan and IsNull, text columns add Contains, StartsWith, EndsWith,
' EqualsNoCase and a dispatcher driven by a short option code, and the two date columns add Range,
' DateTrunc and LessThan. Callers may call any number of these on one instance; each accepted call
' contributes one more criterion, and nothing here removes or replaces an earlier one.
Imports GalriVik
''' <summary>
''' Declares no fields of its own; every method writes to m_DataQuery inherited from
''' BaseQueryHelper, so all criteria set on one instance land on the same m_DataQuery object.
''' </summary>
Public Class PosPymtQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Runs the base constructor before touching inherited state, then stores the Pymt_ID column
    ''' name in the inherited OrderBy property; no criteria are added here, so a fresh helper
    ''' carries only that ordering value.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        MyBase.OrderBy = "Pymt_ID"
    End Sub
    ''' <summary>
    ''' Numeric equality takes text, not a number, so a form field can be passed straight in. Four
    ''' guards run left to right: not Nothing, not blank after Trim, IsNumeric, and nonzero. Text
    ''' such as "0", "0.00" or "-0" converts to 0 and is skipped, so this method cannot filter for
    ''' an amount of exactly zero; "12.50" passes and is sent as the Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String) ' criteria for Amnt_NR column
        ' The AndAlso order matters: Trim would throw on Nothing and CDbl would throw on
        ' non-numeric text, so each check shields the one after it. IsNumeric, CDbl and CDec all
        ' follow the current culture, so "1,000" is read as one thousand only where the comma is a
        ' group separator.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec converts the accepted text before it is handed over; a numeric string of, say,
            ' forty digits passes IsNumeric and CDbl but overflows Decimal, so CDec throws here
            ' rather than the criterion being skipped.
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals there is no zero test, so "0" is accepted and yields Amnt_NR GreaterThan "0".
    ''' Negative text such as "-5" also passes.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String) ' criteria for Amnt_NR column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The value goes to AddCriteria as the original string with a "Decimal" label, not as
            ' a converted Decimal, so any conversion of it is left to m_DataQuery.
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and has no guard, so every call adds an IsNull criterion; calling it after
    ''' Equals on the same column leaves both criteria in place.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull() ' criteria for Amnt_NR column
        m_DataQuery.AddCriteria("Amnt_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Text columns accept any string that is not blank after Trim, so "   " adds nothing. The
    ''' value handed over is the untrimmed original, so " A" and "A" produce different criteria.
    ''' </summary>
    Public Sub SetWhere_errcrct_ny_Equals(ByVal value As String) ' criteria for errcrct_ny column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No fifth argument is passed here; EqualsNoCase passes True in that position, and
            ' that flag is the only difference between the two methods.
            m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument; only the operator differs between them.
    ''' </summary>
    Public Sub SetWhere_errcrct_ny_Contains(ByVal value As String) ' criteria for errcrct_ny column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' For input "ab" this adds a single Contains criterion on errcrct_ny with the value
            ' "ab" exactly as given, spaces included.
            m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_errcrct_ny_StartsWith(ByVal value As String) ' criteria for errcrct_ny column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_errcrct_ny_EndsWith(ByVal value As String) ' criteria for errcrct_ny column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the plain Equals method, so any change in how m_DataQuery
    ''' treats the True flag affects this method and leaves Equals untouched.
    ''' </summary>
    Public Sub SetWhere_errcrct_ny_EqualsNoCase(ByVal value As String) ' criteria for errcrct_ny column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Single entry point where the match kind arrives as a code: "C" for Contains, "E" or "" for
    ''' plain equals, "SW" for StartsWith, "EW" for EndsWith and "ENC" for equals with the True
    ''' flag. The value is checked before the code, so a blank value adds nothing whatever the code
    ''' is.
    ''' </summary>
    Public Sub SetWhere_errcrct_ny(ByVal value As String, ByVal QueryOption As String) ' criteria for errcrct_ny column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("errcrct_ny", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs no input, so every call adds an IsNull test on errcrct_ny, independent of any value
    ''' criteria already set on the column.
    ''' </summary>
    Public Sub SetWhere_errcrct_ny_IsNull() ' criteria for errcrct_ny column
        m_DataQuery.AddCriteria("errcrct_ny", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same four guards as the other numeric Equals methods. For example, "17" becomes the Decimal
    ''' 17, "abc" fails IsNumeric, and "0" is dropped by the nonzero test.
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_Equals(ByVal value As String) ' criteria for pos_sale_nr column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("pos_sale_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes the raw text with the "Decimal" label; " 42 " passes IsNumeric and is handed over
    ''' with its spaces still in place.
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_GreaterThan(ByVal value As String) ' criteria for pos_sale_nr column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("pos_sale_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the IsNull test on pos_sale_nr unconditionally; there is no matching IsNotNull method
    ''' here.
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_IsNull() ' criteria for pos_sale_nr column
        m_DataQuery.AddCriteria("pos_sale_nr", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Plain case-sensitive-flagless equality on APROVCODE_TX; only Nothing or all-whitespace input
    ''' is rejected, and any other text, even a single character, becomes a criterion.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_Equals(ByVal value As String) ' criteria for APROVCODE_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Partial match on APROVCODE_TX with the True flag; input "12" adds Contains "12".
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_Contains(ByVal value As String) ' criteria for APROVCODE_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_APROVCODE_TX_StartsWith(ByVal value As String) ' criteria for APROVCODE_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_APROVCODE_TX_EndsWith(ByVal value As String) ' criteria for APROVCODE_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to Equals except for the True fifth argument, which the plain Equals method leaves
    ''' out.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_EqualsNoCase(ByVal value As String) ' criteria for APROVCODE_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example trace: ("12", "SW") skips the C and E tests and adds StartsWith "12" with True;
    ''' ("12", "") adds plain _Equals "12" without the flag; ("12", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX(ByVal value As String, ByVal QueryOption As String) ' criteria for APROVCODE_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The codes are tested in the order C, E, SW, EW, ENC, and only the first match adds a
            ' criterion, so one call never adds more than one.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull criterion for APROVCODE_TX.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_IsNull() ' criteria for APROVCODE_TX column
        m_DataQuery.AddCriteria("APROVCODE_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on APROVMSG_TX; the text is passed untrimmed, so trailing spaces typed by a user
    ''' become part of the compared value.
    ''' </summary>
    Public Sub SetWhere_APROVMSG_TX_Equals(ByVal value As String) ' criteria for APROVMSG_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on APROVMSG_TX with the True flag, guarded only against Nothing and blank input.
    ''' </summary>
    Public Sub SetWhere_APROVMSG_TX_Contains(ByVal value As String) ' criteria for APROVMSG_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_APROVMSG_TX_StartsWith(ByVal value As String) ' criteria for APROVMSG_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_APROVMSG_TX_EndsWith(ByVal value As String) ' criteria for APROVMSG_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_APROVMSG_TX_EqualsNoCase(ByVal value As String) ' criteria for APROVMSG_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch table as the other text columns: ("OK", "EW") adds EndsWith "OK" with True,
    ''' while ("OK", "ENC") adds _Equals "OK" with True.
    ''' </summary>
    Public Sub SetWhere_APROVMSG_TX(ByVal value As String, ByVal QueryOption As String) ' criteria for APROVMSG_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("APROVMSG_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on APROVMSG_TX with no input check.
    ''' </summary>
    Public Sub SetWhere_APROVMSG_TX_IsNull() ' criteria for APROVMSG_TX column
        m_DataQuery.AddCriteria("APROVMSG_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Check_TX; "" and "  " are both rejected because the blank test runs on the
    ''' trimmed copy.
    ''' </summary>
    Public Sub SetWhere_Check_TX_Equals(ByVal value As String) ' criteria for Check_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Check_TX with the True flag; the operator is the only thing that separates this
    ''' from the StartsWith and EndsWith variants below.
    ''' </summary>
    Public Sub SetWhere_Check_TX_Contains(ByVal value As String) ' criteria for Check_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Check_TX_StartsWith(ByVal value As String) ' criteria for Check_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Check_TX_EndsWith(ByVal value As String) ' criteria for Check_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Check_TX_EqualsNoCase(ByVal value As String) ' criteria for Check_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A trace: ("100", "C") adds Contains "100" with True; (Nothing, "C") adds nothing because the
    ''' value guard runs first and short-circuits before Trim.
    ''' </summary>
    Public Sub SetWhere_Check_TX(ByVal value As String, ByVal QueryOption As String) ' criteria for Check_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Check_TX every time it is called.
    ''' </summary>
    Public Sub SetWhere_Check_TX_IsNull() ' criteria for Check_TX column
        m_DataQuery.AddCriteria("Check_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on Cust_ID with the zero exclusion, so asking for customer id "0" adds no
    ''' criterion at all rather than matching rows whose id is zero.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String) ' criteria for Cust_ID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Text such as "7.9" is accepted and becomes the Decimal 7.9; nothing here insists on
            ' a whole number even for an id column.
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Cust_ID GreaterThan with the raw text; "0" is accepted here, which makes "greater than zero"
    ''' expressible even though "equals zero" is not.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String) ' criteria for Cust_ID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull test on Cust_ID.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull() ' criteria for Cust_ID column
        m_DataQuery.AddCriteria("Cust_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Store_ID equality: "3" becomes Decimal 3, "-3" becomes -3, and "0" or "0.0" are dropped by
    ''' the CDbl nonzero test.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String) ' criteria for Store_ID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Raw-text GreaterThan on Store_ID; text IsNumeric rejects, such as "3a", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String) ' criteria for Store_ID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Store_ID with no guard.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull() ' criteria for Store_ID column
        m_DataQuery.AddCriteria("Store_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Doc_Num_TX; even though the column may hold digits, it is treated as "String",
    ''' so "0012" and "12" are different values here.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_Equals(ByVal value As String) ' criteria for Doc_Num_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Doc_Num_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_Contains(ByVal value As String) ' criteria for Doc_Num_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Doc_Num_TX_StartsWith(ByVal value As String) ' criteria for Doc_Num_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Doc_Num_TX_EndsWith(ByVal value As String) ' criteria for Doc_Num_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Doc_Num_TX_EqualsNoCase(ByVal value As String) ' criteria for Doc_Num_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for Doc_Num_TX: ("A1", "SW") adds StartsWith "A1" with True; a lowercase or padded
    ''' code like " SW" matches none of the literal codes and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX(ByVal value As String, ByVal QueryOption As String) ' criteria for Doc_Num_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Doc_Num_TX, added every call.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IsNull() ' criteria for Doc_Num_TX column
        m_DataQuery.AddCriteria("Doc_Num_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Date equality. The text must pass IsDate, so text such as "not a date" is skipped. The
    ''' comparison is on the full DateTime value, with no TruncDate set, unlike DateTrunc and the
    ''' Range fallback.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String) ' criteria for Pay_DT column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' CDate reads the text using the current culture, so the same day-and-month text can
            ' produce different dates on machines with different regional settings.
            m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form forwards with TruncDateField set to True, so the short call always
    ''' asks for truncated comparison.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String) ' criteria for Pay_DT column
        SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue drives everything. A Nothing or blank start adds nothing even when EndValue is a
    ''' valid date, and EndValue is never used on its own.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean) ' criteria for Pay_DT column
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing, so a missing EndValue does not throw here; it
            ' routes the call to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Fills in the object returned by NewQueryCriteria field by field instead of
                ' calling AddCriteria; this is the path that can set Endvalue and TruncDate.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Pay_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' Between with start in value and end in Endvalue. Nothing here checks that
                    ' the start is not later than the end, so reversed dates are passed through as
                    ' given.
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Pay_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    ' TruncDateField is copied through unchanged, so the three-argument overload
                    ' lets a caller get an exact-timestamp comparison by passing False.
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same result as the Range fallback with truncation fixed to True: one valid date becomes an
    ''' _Equals criterion with TruncDate set. Invalid text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String) ' criteria for Pay_DT column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Pay_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no validation and every call adds a criterion.
    ''' Passing Nothing yields Date's default value, which is still sent.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As Date) ' criteria for Pay_DT column
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict LessThan on Pay_DT with no TruncDate. Pairing it with GreaterThan gives an open
    ''' interval on exact timestamps, unlike Range, which uses Between.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_LessThan(ByVal value As Date) ' criteria for Pay_DT column
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds IsNull on Pay_DT unconditionally.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNull() ' criteria for Pay_DT column
        m_DataQuery.AddCriteria("Pay_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Pymt_ID equality. The constructor already orders by this column, and this method narrows to
    ''' one id; "0" is excluded by the nonzero test, just as for the other numeric columns.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_Equals(ByVal value As String) ' criteria for Pymt_ID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec is applied after CDbl accepted the text, so both conversions see the same
            ' string and the same culture rules.
            m_DataQuery.AddCriteria("Pymt_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Raw-text GreaterThan on Pymt_ID, for example "1000" for ids above a known point; zero and
    ''' negatives are accepted.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_GreaterThan(ByVal value As String) ' criteria for Pymt_ID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Pymt_ID, added with no input.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNull() ' criteria for Pymt_ID column
        m_DataQuery.AddCriteria("Pymt_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Ref_Card_CO_CD, without the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_Equals(ByVal value As String) ' criteria for Ref_Card_CO_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Ref_Card_CO_CD with the True flag; no minimum length, so one non-blank character
    ''' is enough to add the criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_Contains(ByVal value As String) ' criteria for Ref_Card_CO_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_CO_CD_StartsWith(ByVal value As String) ' criteria for Ref_Card_CO_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_CO_CD_EndsWith(ByVal value As String) ' criteria for Ref_Card_CO_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_CO_CD_EqualsNoCase(ByVal value As String) ' criteria for Ref_Card_CO_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For Ref_Card_CO_CD: ("V", "E") adds flagless _Equals "V", ("V", "ENC") adds _Equals "V" with
    ''' True, and ("V", "C") adds Contains "V" with True.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD(ByVal value As String, ByVal QueryOption As String) ' criteria for Ref_Card_CO_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Ref_Card_CO_CD, added every call.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_IsNull() ' criteria for Ref_Card_CO_CD column
        m_DataQuery.AddCriteria("Ref_Card_CO_CD", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Ref_Sale_Pay_CD, guarded only against Nothing and blank text.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String) ' criteria for Ref_Sale_Pay_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Ref_Sale_Pay_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String) ' criteria for Ref_Sale_Pay_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String) ' criteria for Ref_Sale_Pay_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String) ' criteria for Ref_Sale_Pay_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String) ' criteria for Ref_Sale_Pay_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for Ref_Sale_Pay_CD. Every branch passes the same untrimmed value and only the
    ''' operator and the presence of the True flag vary.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String) ' criteria for Ref_Sale_Pay_CD column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Ref_Sale_Pay_CD with no guard.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull() ' criteria for Ref_Sale_Pay_CD column
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Ref_TX with the text exactly as passed.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_Equals(ByVal value As String) ' criteria for Ref_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Ref_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_Contains(ByVal value As String) ' criteria for Ref_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_TX_StartsWith(ByVal value As String) ' criteria for Ref_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_TX_EndsWith(ByVal value As String) ' criteria for Ref_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_TX_EqualsNoCase(ByVal value As String) ' criteria for Ref_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for Ref_TX: ("99", "EW") adds EndsWith "99" with True; ("99", Nothing) is treated
    ''' as an empty code and adds flagless _Equals "99".
    ''' </summary>
    Public Sub SetWhere_Ref_TX(ByVal value As String, ByVal QueryOption As String) ' criteria for Ref_TX column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Ref_TX unconditionally.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_IsNull() ' criteria for Ref_TX column
        m_DataQuery.AddCriteria("Ref_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Reg_Num_NR equality: "2" becomes Decimal 2, and "0" adds nothing, so register zero cannot be
    ''' selected through this method.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String) ' criteria for Reg_Num_NR column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Raw-text GreaterThan on Reg_Num_NR; zero passes here.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String) ' criteria for Reg_Num_NR column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Reg_Num_NR, no input needed.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull() ' criteria for Reg_Num_NR column
        m_DataQuery.AddCriteria("Reg_Num_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on TransactionUID as a "String"; the text is not checked for any format, only for
    ''' being non-blank.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_Equals(ByVal value As String) ' criteria for TransactionUID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on TransactionUID with the True flag, so a fragment of the identifier is enough to
    ''' add a criterion.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_Contains(ByVal value As String) ' criteria for TransactionUID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_TransactionUID_StartsWith(ByVal value As String) ' criteria for TransactionUID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TransactionUID_EndsWith(ByVal value As String) ' criteria for TransactionUID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TransactionUID_EqualsNoCase(ByVal value As String) ' criteria for TransactionUID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for TransactionUID. A value that passes the guard but arrives with an unknown code
    ''' is silently ignored, just like the other dispatchers.
    ''' </summary>
    Public Sub SetWhere_TransactionUID(ByVal value As String, ByVal QueryOption As String) ' criteria for TransactionUID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on TransactionUID, added every call.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_IsNull() ' criteria for TransactionUID column
        m_DataQuery.AddCriteria("TransactionUID", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Amnt_On_GC equality. Values are compared as Decimal, so "5" and "5.00" both become Decimal
    ''' 5, while "0" is skipped by the nonzero guard.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_Equals(ByVal value As String) ' criteria for Amnt_On_GC column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_On_GC", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Raw-text GreaterThan on Amnt_On_GC; "0" is accepted, so "greater than zero" can be expressed
    ''' here even though Equals cannot target zero.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_GreaterThan(ByVal value As String) ' criteria for Amnt_On_GC column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_On_GC", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Amnt_On_GC with no guard.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_IsNull() ' criteria for Amnt_On_GC column
        m_DataQuery.AddCriteria("Amnt_On_GC", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Cust_Name without the True flag; the name is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_Equals(ByVal value As String) ' criteria for Cust_Name column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Cust_Name with the True flag; for input "son", this adds a single Contains "son"
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_Contains(ByVal value As String) ' criteria for Cust_Name column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Cust_Name_StartsWith(ByVal value As String) ' criteria for Cust_Name column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Cust_Name_EndsWith(ByVal value As String) ' criteria for Cust_Name column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Cust_Name_EqualsNoCase(ByVal value As String) ' criteria for Cust_Name column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for Cust_Name: ("Ann", "SW") adds StartsWith "Ann" with True, and ("Ann", "C") adds
    ''' Contains "Ann" with True.
    ''' </summary>
    Public Sub SetWhere_Cust_Name(ByVal value As String, ByVal QueryOption As String) ' criteria for Cust_Name column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Cust_Name, added on every call.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_IsNull() ' criteria for Cust_Name column
        m_DataQuery.AddCriteria("Cust_Name", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sale_ID equality with the same guard chain: Nothing, blank, IsNumeric, then nonzero; only
    ''' text passing all four becomes a Decimal criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String) ' criteria for Sale_ID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Raw-text GreaterThan on Sale_ID.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String) ' criteria for Sale_ID column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Sale_ID with no input check.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull() ' criteria for Sale_ID column
        m_DataQuery.AddCriteria("Sale_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' change_dt equality on the full DateTime value, after IsDate accepts the text; invalid or
    ''' blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_change_dt_Equals(ByVal value As String) ' criteria for change_dt column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument Range on change_dt always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String) ' criteria for change_dt column
        SetWhere_change_dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mirrors the Pay_DT Range logic on change_dt: both dates valid gives Between, and only a
    ''' valid start gives _Equals on the start.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean) ' criteria for change_dt column
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A blank start skips both branches even when EndValue is valid, because this test
            ' sits inside the StartValue guard.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "change_dt"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "change_dt"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Single-date truncated equality on change_dt; same shape as the Range fallback with TruncDate
    ''' fixed True.
    ''' </summary>
    Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String) ' criteria for change_dt column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "change_dt"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Date-typed GreaterThan on change_dt with no validation and no truncation.
    ''' </summary>
    Public Sub SetWhere_change_dt_GreaterThan(ByVal value As Date) ' criteria for change_dt column
        m_DataQuery.AddCriteria("change_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Date-typed LessThan on change_dt, also unguarded.
    ''' </summary>
    Public Sub SetWhere_change_dt_LessThan(ByVal value As Date) ' criteria for change_dt column
        m_DataQuery.AddCriteria("change_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull on change_dt, added every call.
    ''' </summary>
    Public Sub SetWhere_change_dt_IsNull() ' criteria for change_dt column
        m_DataQuery.AddCriteria("change_dt", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on ProcessData without the True flag.
    ''' </summary>
    Public Sub SetWhere_ProcessData_Equals(ByVal value As String) ' criteria for ProcessData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on ProcessData with the True flag.
    ''' </summary>
    Public Sub SetWhere_ProcessData_Contains(ByVal value As String) ' criteria for ProcessData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_ProcessData_StartsWith(ByVal value As String) ' criteria for ProcessData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_ProcessData_EndsWith(ByVal value As String) ' criteria for ProcessData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_ProcessData_EqualsNoCase(ByVal value As String) ' criteria for ProcessData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for ProcessData. The value guard runs once before any branch, so all five codes
    ''' share the same Nothing-or-blank rejection.
    ''' </summary>
    Public Sub SetWhere_ProcessData(ByVal value As String, ByVal QueryOption As String) ' criteria for ProcessData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on ProcessData with no guard.
    ''' </summary>
    Public Sub SetWhere_ProcessData_IsNull() ' criteria for ProcessData column
        m_DataQuery.AddCriteria("ProcessData", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Equality on AcqRefData; only Nothing or whitespace-only text is refused.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_Equals(ByVal value As String) ' criteria for AcqRefData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on AcqRefData with the True flag.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_Contains(ByVal value As String) ' criteria for AcqRefData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_AcqRefData_StartsWith(ByVal value As String) ' criteria for AcqRefData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_AcqRefData_EndsWith(ByVal value As String) ' criteria for AcqRefData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_AcqRefData_EqualsNoCase(ByVal value As String) ' criteria for AcqRefData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for AcqRefData, using the same code table as the other text columns; an empty code
    ''' gives flagless equality.
    ''' </summary>
    Public Sub SetWhere_AcqRefData(ByVal value As String, ByVal QueryOption As String) ' criteria for AcqRefData column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on AcqRefData, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_IsNull() ' criteria for AcqRefData column
        m_DataQuery.AddCriteria("AcqRefData", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Equality on TVR_Data as a "String".
    ''' </summary>
    Public Sub SetWhere_TVR_Data_Equals(ByVal value As String) ' criteria for TVR_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on TVR_Data with the True flag.
    ''' </summary>
    Public Sub SetWhere_TVR_Data_Contains(ByVal value As String) ' criteria for TVR_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_TVR_Data_StartsWith(ByVal value As String) ' criteria for TVR_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TVR_Data_EndsWith(ByVal value As String) ' criteria for TVR_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TVR_Data_EqualsNoCase(ByVal value As String) ' criteria for TVR_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for TVR_Data. For example, ("80", "SW") adds StartsWith "80" with True.
    ''' </summary>
    Public Sub SetWhere_TVR_Data(ByVal value As String, ByVal QueryOption As String) ' criteria for TVR_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on TVR_Data, no input.
    ''' </summary>
    Public Sub SetWhere_TVR_Data_IsNull() ' criteria for TVR_Data column
        m_DataQuery.AddCriteria("TVR_Data", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Equality on AID_Data without the True flag.
    ''' </summary>
    Public Sub SetWhere_AID_Data_Equals(ByVal value As String) ' criteria for AID_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on AID_Data with the True flag.
    ''' </summary>
    Public Sub SetWhere_AID_Data_Contains(ByVal value As String) ' criteria for AID_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_AID_Data_StartsWith(ByVal value As String) ' criteria for AID_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_AID_Data_EndsWith(ByVal value As String) ' criteria for AID_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_AID_Data_EqualsNoCase(ByVal value As String) ' criteria for AID_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for AID_Data; codes are compared as whole strings, so "S" and "SWX" match nothing.
    ''' </summary>
    Public Sub SetWhere_AID_Data(ByVal value As String, ByVal QueryOption As String) ' criteria for AID_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on AID_Data, added every call.
    ''' </summary>
    Public Sub SetWhere_AID_Data_IsNull() ' criteria for AID_Data column
        m_DataQuery.AddCriteria("AID_Data", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Equality on IAD_Data, value passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_Equals(ByVal value As String) ' criteria for IAD_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on IAD_Data with the True flag.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_Contains(ByVal value As String) ' criteria for IAD_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_IAD_Data_StartsWith(ByVal value As String) ' criteria for IAD_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_IAD_Data_EndsWith(ByVal value As String) ' criteria for IAD_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_IAD_Data_EqualsNoCase(ByVal value As String) ' criteria for IAD_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for IAD_Data; one call adds at most one criterion, chosen by the first matching
    ''' code.
    ''' </summary>
    Public Sub SetWhere_IAD_Data(ByVal value As String, ByVal QueryOption As String) ' criteria for IAD_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on IAD_Data with no guard.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_IsNull() ' criteria for IAD_Data column
        m_DataQuery.AddCriteria("IAD_Data", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Equality on TSI_Data as a "String".
    ''' </summary>
    Public Sub SetWhere_TSI_Data_Equals(ByVal value As String) ' criteria for TSI_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on TSI_Data with the True flag.
    ''' </summary>
    Public Sub SetWhere_TSI_Data_Contains(ByVal value As String) ' criteria for TSI_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_TSI_Data_StartsWith(ByVal value As String) ' criteria for TSI_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TSI_Data_EndsWith(ByVal value As String) ' criteria for TSI_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TSI_Data_EqualsNoCase(ByVal value As String) ' criteria for TSI_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for TSI_Data: "EW" gives EndsWith with True, and "ENC" gives _Equals with True.
    ''' </summary>
    Public Sub SetWhere_TSI_Data(ByVal value As String, ByVal QueryOption As String) ' criteria for TSI_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on TSI_Data, unconditional.
    ''' </summary>
    Public Sub SetWhere_TSI_Data_IsNull() ' criteria for TSI_Data column
        m_DataQuery.AddCriteria("TSI_Data", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on ARC_Data without the True flag.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_Equals(ByVal value As String) ' criteria for ARC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on ARC_Data with the True flag.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_Contains(ByVal value As String) ' criteria for ARC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_ARC_Data_StartsWith(ByVal value As String) ' criteria for ARC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_ARC_Data_EndsWith(ByVal value As String) ' criteria for ARC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_ARC_Data_EqualsNoCase(ByVal value As String) ' criteria for ARC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for ARC_Data; an unknown code and a blank value both result in no criterion.
    ''' </summary>
    Public Sub SetWhere_ARC_Data(ByVal value As String, ByVal QueryOption As String) ' criteria for ARC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on ARC_Data, added every call.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_IsNull() ' criteria for ARC_Data column
        m_DataQuery.AddCriteria("ARC_Data", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on CVM_Data as a "String".
    ''' </summary>
    Public Sub SetWhere_CVM_Data_Equals(ByVal value As String) ' criteria for CVM_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on CVM_Data with the True flag.
    ''' </summary>
    Public Sub SetWhere_CVM_Data_Contains(ByVal value As String) ' criteria for CVM_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_CVM_Data_StartsWith(ByVal value As String) ' criteria for CVM_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_CVM_Data_EndsWith(ByVal value As String) ' criteria for CVM_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_CVM_Data_EqualsNoCase(ByVal value As String) ' criteria for CVM_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for CVM_Data, with the same five-way code table as every other text column here.
    ''' </summary>
    Public Sub SetWhere_CVM_Data(ByVal value As String, ByVal QueryOption As String) ' criteria for CVM_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on CVM_Data with no input check.
    ''' </summary>
    Public Sub SetWhere_CVM_Data_IsNull() ' criteria for CVM_Data column
        m_DataQuery.AddCriteria("CVM_Data", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Entry_Method without the True flag; for case-flagged equality use EqualsNoCase
    ''' or the "ENC" code.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_Equals(ByVal value As String) ' criteria for Entry_Method column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Entry_Method with the True flag.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_Contains(ByVal value As String) ' criteria for Entry_Method column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Entry_Method_StartsWith(ByVal value As String) ' criteria for Entry_Method column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Entry_Method_EndsWith(ByVal value As String) ' criteria for Entry_Method column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Entry_Method_EqualsNoCase(ByVal value As String) ' criteria for Entry_Method column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for Entry_Method: ("K", "E") adds flagless _Equals "K", and ("K", "ENC") adds
    ''' _Equals "K" with True.
    ''' </summary>
    Public Sub SetWhere_Entry_Method(ByVal value As String, ByVal QueryOption As String) ' criteria for Entry_Method column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Entry_Method, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_IsNull() ' criteria for Entry_Method column
        m_DataQuery.AddCriteria("Entry_Method", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on TC_Data as a "String".
    ''' </summary>
    Public Sub SetWhere_TC_Data_Equals(ByVal value As String) ' criteria for TC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on TC_Data with the True flag.
    ''' </summary>
    Public Sub SetWhere_TC_Data_Contains(ByVal value As String) ' criteria for TC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_TC_Data_StartsWith(ByVal value As String) ' criteria for TC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TC_Data_EndsWith(ByVal value As String) ' criteria for TC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TC_Data_EqualsNoCase(ByVal value As String) ' criteria for TC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for TC_Data; a Nothing code takes the plain-equals branch because Nothing equals ""
    ''' under the = operator.
    ''' </summary>
    Public Sub SetWhere_TC_Data(ByVal value As String, ByVal QueryOption As String) ' criteria for TC_Data column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on TC_Data with no guard.
    ''' </summary>
    Public Sub SetWhere_TC_Data_IsNull() ' criteria for TC_Data column
        m_DataQuery.AddCriteria("TC_Data", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Equality on EMVApplicationPreferredName without the True flag; the value is passed
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_Equals(ByVal value As String) ' criteria for EMVApplicationPreferredName column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on EMVApplicationPreferredName with the True flag, so a partial name fragment is
    ''' enough.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_Contains(ByVal value As String) ' criteria for EMVApplicationPreferredName column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_EMVApplicationPreferredName_StartsWith(ByVal value As String) ' criteria for EMVApplicationPreferredName column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_EMVApplicationPreferredName_EndsWith(ByVal value As String) ' criteria for EMVApplicationPreferredName column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_EMVApplicationPreferredName_EqualsNoCase(ByVal value As String) ' criteria for EMVApplicationPreferredName column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch for EMVApplicationPreferredName: "C", "SW", "EW" and "ENC" all pass True, and only
    ''' "E" or an empty code passes no flag.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName(ByVal value As String, ByVal QueryOption As String) ' criteria for EMVApplicationPreferredName column
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNull on EMVApplicationPreferredName, added on every call.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_IsNull() ' criteria for EMVApplicationPreferredName column
        m_DataQuery.AddCriteria("EMVApplicationPreferredName", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

End Class
