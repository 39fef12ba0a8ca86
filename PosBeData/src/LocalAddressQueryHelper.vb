' Builds the filter for a query over address records: each public method checks its input and,
' when the input is usable, adds one criterion to the m_DataQuery object inherited from
' BaseQueryHelper. Most methods go through AddCriteria with a column name, a value, a type tag and
' an operator. The range and date-truncation methods instead fill in an object obtained from
' NewQueryCriteria. Numeric ID columns are tagged "Decimal", the two timestamp columns "DateTime"
' and the rest "String". Null, blank, whitespace-only or unparsable input is skipped without
' error, so an empty search field leaves its column unfiltered. Only the IsNull methods and the
' Date-typed GreaterThan methods add their criterion with no checks at all.
Imports GalriVik
''' <summary>
''' Declares no fields of its own; every method writes to m_DataQuery from the base class, so
''' criteria reach it in the order the SetWhere methods are called.
''' </summary>
Public Class LocalAddressQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Address_ID_Equals(ByVal [value] As String)
        ' AndAlso evaluates left to right, so CDbl runs only after IsNumeric has accepted the text
        ' and cannot throw on input such as "abc". Zero counts as no filter: "0" or "0.00" adds
        ' nothing, while "12" adds Address_ID = 12 as a Decimal.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) AndAlso CDbl([value]) <> 0 Then
            ' CDec turns the accepted text into a Decimal, so the value handed over matches its
            ' "Decimal" type tag.
            m_DataQuery.AddCriteria("Address_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' ">" condition
    ''' </summary>
    Public Sub SetWhere_Address_ID_GreaterThan(ByVal [value] As String)

        ' Unlike the Equals method there is no zero test here, so "0" is accepted and produces
        ' Address_ID > 0. Blank or non-numeric text still adds nothing.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) Then
            ' The value is passed on as the caller's original string, not converted with CDec,
            ' together with the "Decimal" type tag.
            m_DataQuery.AddCriteria("Address_ID", [value], "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Address_ID_IsNull()

        ' There is no guard and no argument, so each call invokes AddCriteria again for this
        ' column with String.Empty in the value position.
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal [value] As String)
        ' Uses the same rules as Address_ID. For example, " 7 " passes the trimmed-blank test,
        ' IsNumeric and the zero test, and CDec turns it into 7.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) AndAlso CDbl([value]) <> 0 Then
            ' Only non-zero numeric input reaches this line, so a Cust_ID equality criterion never
            ' carries zero.
            m_DataQuery.AddCriteria("Cust_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' ">" condition
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal [value] As String)

        ' Negative numbers pass as well as zero, so "-5" produces Cust_ID > -5.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) Then
            ' As with Address_ID, the untouched string is passed with the "Decimal" tag.
            m_DataQuery.AddCriteria("Cust_ID", [value], "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()

        ' Runs unconditionally; the caller decides when a null test on Cust_ID is wanted.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal [value] As String)
        ' Null, whitespace-only, non-numeric and zero text all fall through and add nothing. Only
        ' a non-zero number such as "3" adds the criterion.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) AndAlso CDbl([value]) <> 0 Then
            ' The Decimal from CDec is what is stored for the equality test on User_ID.
            m_DataQuery.AddCriteria("User_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' ">" condition
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal [value] As String)

        ' Accepts any numeric text including zero, so this is the method to use when a lower bound
        ' of 0 is intended.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) Then
            ' The string value is not converted here, unlike the Equals method above.
            m_DataQuery.AddCriteria("User_ID", [value], "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()

        ' Adds the User_ID null test every time it is called, with no argument to validate.
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(ByVal [value] As String)
        ' The blank test uses a trimmed copy, but the untrimmed original is what gets added, so "
        ' Main St " keeps its spaces. A value made only of spaces adds nothing.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            ' No fifth argument is given here. That is the only difference from
            ' SetWhere_Address_TX_EqualsNoCase, which passes True.
            m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_Address_TX_Contains(ByVal [value] As String)
        ' The same null/blank guard as Equals applies; the text is not escaped or altered before
        ' it is handed over.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            ' The trailing True is passed for Contains, StartsWith, EndsWith and EqualsNoCase, and
            ' never for plain Equals.
            m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal [value] As String)
        ' A whitespace-only prefix is rejected by the trimmed test, so no prefix criterion is
        ' added for it.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            ' DataqueryOps.StartsWith selects the prefix form, with the same trailing True as
            ' Contains.
            m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal [value] As String)
        ' Guard is identical to the other text methods; only non-blank text reaches AddCriteria.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            ' DataqueryOps.EndsWith selects the suffix form, again with the trailing True.
            m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal [value] As String)
        ' Same guard as Equals, so the two methods differ only in the extra argument passed below.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            ' The operator is the same _Equals as the plain Equals method; the added True is what
            ' distinguishes this call.
            m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Lets a caller choose the match type at run time with a short code: "C" contains, "E" or
    ''' empty equals, "SW" starts with, "EW" ends with, "ENC" equals with the extra True flag.
    ''' </summary>
    Public Sub SetWhere_Address_TX(ByVal [value] As String, QueryOption As String)
        ' The value is checked before the option is looked at, so a blank value adds nothing
        ' whatever option is given.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            ' VB's string = treats Nothing as equal to String.Empty, so a Nothing option reaches
            ' the "E" branch. A code that matches no branch, such as "X", adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNull()

        ' No input is checked; each call adds a null test on Address_TX.
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(ByVal [value] As String)
        ' City_TX follows the same pattern as Address_TX. The value is added only when it has some
        ' non-space character, and it is passed as typed.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_City_TX_Contains(ByVal [value] As String)
        ' An all-space value such as "   " is rejected here, so a substring search for spaces
        ' alone cannot be built through this method.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_City_TX_StartsWith(ByVal [value] As String)
        ' The prefix is passed untrimmed, so a leading space the user typed becomes part of the
        ' prefix.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_City_TX_EndsWith(ByVal [value] As String)
        ' The suffix is passed untrimmed, so trailing spaces become part of the match.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal [value] As String)
        ' Passes the same operator as SetWhere_City_TX_Equals plus the trailing True.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The option codes are matched exactly, so "c" or " C" match no branch and add nothing.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal [value] As String, QueryOption As String)
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNull()

        ' Unconditional null test on City_TX.
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(ByVal [value] As String)
        ' State_TX uses the same text rules: a null or whitespace-only value is skipped, otherwise
        ' the original string is added.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_State_TX_Contains(ByVal [value] As String)
        ' Adds a substring criterion on State_TX, with the trailing True like the other pattern
        ' operators.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_State_TX_StartsWith(ByVal [value] As String)
        ' Only non-blank input produces a StartsWith criterion for State_TX.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_State_TX_EndsWith(ByVal [value] As String)
        ' Only non-blank input produces an EndsWith criterion for State_TX.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal [value] As String)
        ' Equality on State_TX with the trailing True; the plain Equals variant omits it.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch table as SetWhere_Address_TX, applied to State_TX. Exactly one criterion is
    ''' added for a known code and none for anything else.
    ''' </summary>
    Public Sub SetWhere_State_TX(ByVal [value] As String, QueryOption As String)
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNull()

        ' Adds a State_TX null test on every call.
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal [value] As String)
        ' Zip_TX is handled as text, not as a number, so leading zeros in the value are kept as
        ' typed.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Contains(ByVal [value] As String)
        ' A substring match on Zip_TX lets a partial code match anywhere in the stored value.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal [value] As String)
        ' Only non-blank input produces a prefix match on Zip_TX.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal [value] As String)
        ' Only non-blank input produces a suffix match on Zip_TX.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal [value] As String)
        ' Adds Zip_TX equality with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatch for Zip_TX. The blank-value guard runs first, then the first matching option code
    ''' wins.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal [value] As String, QueryOption As String)
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNull()

        ' Adds a Zip_TX null test on every call.
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(ByVal [value] As String)
        ' Country_TX equality: the value is added unmodified once it has a non-space character.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_Country_TX_Contains(ByVal [value] As String)
        ' Substring match on Country_TX, with the trailing True shared by all pattern operators.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_Country_TX_StartsWith(ByVal [value] As String)
        ' Only non-blank input produces a prefix match on Country_TX.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_Country_TX_EndsWith(ByVal [value] As String)
        ' Only non-blank input produces a suffix match on Country_TX.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal [value] As String)
        ' Adds Country_TX equality with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as the other text columns. An unrecognised code leaves Country_TX
    ''' unfiltered instead of raising an error.
    ''' </summary>
    Public Sub SetWhere_Country_TX(ByVal [value] As String, QueryOption As String)
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNull()

        ' Adds a Country_TX null test on every call.
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal [value] As String)

        ' IsDate is checked before CDate runs, so unparsable text such as "tomorrow" is skipped
        ' instead of throwing.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsDate([value]) Then
            ' The value goes through CDate as a full Date, time of day included, and no TruncDate
            ' flag is set here, unlike SetWhere_Creat_DT_DateTrunc.
            m_DataQuery.AddCriteria("Creat_DT", CDate([value]), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "Between" condition
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This two-argument form always passes True for TruncDateField.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' "Between" condition
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for blank. An empty or Nothing StartValue adds nothing, even
        ' when EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(Nothing) is False, so a missing EndValue sends control to the single-date
            ' branch instead of building a Between.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Here the criterion comes from NewQueryCriteria and its fields are assigned one
                ' by one, rather than passed to AddCriteria. The local qc is not used after its
                ' last assignment.
                Dim qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                ' The two dates are not compared or swapped, so a StartValue later than EndValue
                ' is stored as given.
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                ' TruncDate follows the caller's flag, so through the two-argument overload it is
                ' True.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                ' DataType is set to "DateTime" here, the same tag the AddCriteria calls use for
                ' this column.
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives equality on Creat_DT with TruncDate forced to True. It is built the same way as the
    ''' single-date branch of SetWhere_Creat_DT_Range with the flag fixed.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal [value] As String)

        ' Null, blank and non-date text add nothing, and the AndAlso order keeps CDate below from
        ' seeing any of them.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsDate([value]) Then
            Dim qc = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate([value])
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' ">" condition
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal [value] As Date)
        ' Takes a Date rather than a string, so nothing is parsed or checked. Passing Nothing
        ' gives Date's default value (Date.MinValue), and the criterion is still added.
        m_DataQuery.AddCriteria("Creat_DT", [value], "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()

        ' Adds a null test on Creat_DT on every call, with the "DateTime" tag and String.Empty in
        ' the value position.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal [value] As String)
        ' Creat_BY equality uses the text rules: a null or whitespace-only value adds nothing, and
        ' the value is passed untrimmed.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal [value] As String)
        ' Substring match on Creat_BY, with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal [value] As String)
        ' Only non-blank input produces a prefix match on Creat_BY.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal [value] As String)
        ' Only non-blank input produces a suffix match on Creat_BY.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal [value] As String)
        ' Adds Creat_BY equality with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Routes Creat_BY through the same option codes as the address text columns. An empty or
    ''' Nothing option gives plain equality.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal [value] As String, QueryOption As String)
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        ' Adds a Creat_BY null test on every call.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal [value] As String)

        ' Mirrors the Creat_DT equality: the text must pass IsDate before CDate is applied.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsDate([value]) Then
            ' The parsed Date keeps its time of day, because this call passes no truncation flag.
            m_DataQuery.AddCriteria("Mod_DT", CDate([value]), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "Between" condition
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True, as the Creat_DT overload does.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' "Between" condition
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or Nothing StartValue means no Mod_DT criterion at all, regardless of EndValue.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both ends must parse as dates for a Between; otherwise the next branch may apply.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The NewQueryCriteria object is filled in directly; value holds the start and
                ' Endvalue the end of the range.
                Dim qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                ' Truncation follows the caller, True through the two-argument overload.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                ' The single-date form tags the criterion "DateTime", matching the AddCriteria
                ' calls for Mod_DT.
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives equality on Mod_DT with TruncDate always True, for callers that want to match by date
    ''' regardless of the time part.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal [value] As String)

        ' Input that is null, blank or not a date leaves the query unchanged.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsDate([value]) Then
            Dim qc = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate([value])
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' ">" condition
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal [value] As Date)
        ' There is no validation because the parameter is already a Date. Every call adds a
        ' criterion, including one built from Date's default value.
        m_DataQuery.AddCriteria("Mod_DT", [value], "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()

        ' Adds a Mod_DT null test on every call.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal [value] As String)
        ' Mod_BY equality: a null or whitespace-only value is skipped, and otherwise the original
        ' text is added.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal [value] As String)
        ' Substring match on Mod_BY, with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal [value] As String)
        ' Only non-blank input produces a prefix match on Mod_BY.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal [value] As String)
        ' Only non-blank input produces a suffix match on Mod_BY.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal [value] As String)
        ' Adds Mod_BY equality with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns. Exactly one branch runs for a known code, and
    ''' nothing runs for an unknown one.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal [value] As String, QueryOption As String)
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()

        ' Adds a Mod_BY null test on every call.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal [value] As String)
        ' Activ_YN is treated as free text, so any non-blank value is accepted here; no check
        ' limits it to particular letters.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal [value] As String)
        ' The full set of pattern operators exists for Activ_YN, as for every text column, with
        ' the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal [value] As String)
        ' Only non-blank input produces a prefix match on Activ_YN.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal [value] As String)
        ' Only non-blank input produces a suffix match on Activ_YN.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal [value] As String)
        ' Adds Activ_YN equality with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatch for Activ_YN; a Nothing or empty option gives plain equality through the "E"
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal [value] As String, QueryOption As String)
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        ' Adds an Activ_YN null test on every call.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Equals(ByVal [value] As String)
        ' Ref_Address_CD equality: the value is added only when it contains a non-space character.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Contains(ByVal [value] As String)
        ' Substring match on Ref_Address_CD, with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_StartsWith(ByVal [value] As String)
        ' Only non-blank input produces a prefix match on Ref_Address_CD.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_EndsWith(ByVal [value] As String)
        ' Only non-blank input produces a suffix match on Ref_Address_CD.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(ByVal [value] As String)
        ' Adds Ref_Address_CD equality with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option-code dispatch; a blank value is rejected before any code is compared.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD(ByVal [value] As String, QueryOption As String)
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IsNull()

        ' Adds a Ref_Address_CD null test on every call.
        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal [value] As String)
        ' Vendor_ID uses the numeric equality rules: "0" is treated as no filter, and non-numeric
        ' text is skipped before CDbl can throw.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) AndAlso CDbl([value]) <> 0 Then
            ' Only a non-zero number reaches this line, converted to Decimal for the "Decimal"
            ' tag.
            m_DataQuery.AddCriteria("Vendor_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' ">" condition
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal [value] As String)

        ' Zero and negative numbers are accepted, so "0" yields Vendor_ID > 0.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) Then
            ' The original string is passed along with the "Decimal" tag.
            m_DataQuery.AddCriteria("Vendor_ID", [value], "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()

        ' Adds a Vendor_ID null test on every call.
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' "=" condition
    ''' </summary>
    Public Sub SetWhere_Default_YN_Equals(ByVal [value] As String)
        ' Default_YN is handled as text, like Activ_YN; any non-blank value is accepted and passed
        ' untrimmed.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "like" condition
    ''' </summary>
    Public Sub SetWhere_Default_YN_Contains(ByVal [value] As String)
        ' Substring match on Default_YN, with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like str%" condition
    ''' </summary>
    Public Sub SetWhere_Default_YN_StartsWith(ByVal [value] As String)
        ' Only non-blank input produces a prefix match on Default_YN.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "Like %str" condition
    ''' </summary>
    Public Sub SetWhere_Default_YN_EndsWith(ByVal [value] As String)
        ' Only non-blank input produces a suffix match on Default_YN.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "=" condition ignoring case
    ''' </summary>
    Public Sub SetWhere_Default_YN_EqualsNoCase(ByVal [value] As String)
        ' Adds Default_YN equality with the trailing True flag.
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Last of the option-code dispatchers. It maps "C", "E"/empty, "SW", "EW" and "ENC" exactly as
    ''' for Address_TX.
    ''' </summary>
    Public Sub SetWhere_Default_YN(ByVal [value] As String, QueryOption As String)
        If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_YN", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null condition
    ''' </summary>
    Public Sub SetWhere_Default_YN_IsNull()

        ' Adds a Default_YN null test on every call.
        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

End Class
'End of Class
'End of File
