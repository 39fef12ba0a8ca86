Imports System
Imports GalriVik

''' <summary>
''' Each SetWhere method adds at most one filter on a single column of the promotion-line view to
''' the query held in m_DataQuery. Numeric columns are sent as "Decimal", text columns as "String"
''' and date columns as "DateTime". Most guarded methods return silently on blank or unparsable
''' input instead of throwing, so a caller cannot tell whether a filter was added.
''' </summary>
Public Class V_PromoDtlQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Equality on a numeric column. Input arrives as text, so free-form screen input can be passed
    ''' straight in.
    ''' </summary>
    Public Sub SetWhere_Promo_Dtl_ID_Equals(value As String)
        ' Nothing, an empty string and whitespace-only text all add no filter. Trim is used only
        ' for this test, and the untrimmed text is what gets parsed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' CDbl(value) is the second half of the condition, so any input that parses to zero ("0",
        ' "0.00") adds no filter. CDec can still throw OverflowException on input that IsNumeric
        ' accepts but Decimal cannot hold, for example "1e30".
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("Promo_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on a numeric column. Unlike the Equals form, zero is accepted here, so "0"
    ''' filters to values above zero.
    ''' </summary>
    Public Sub SetWhere_Promo_Dtl_ID_GreaterThan(value As String)
        ' Text such as "abc" gets past this blank check and is then dropped by IsNumeric on the
        ' next line, so nothing reaches AddCriteria. Whitespace-only text exits here before
        ' IsNumeric is ever called.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' IsNumeric only gates the call. The original string is handed to AddCriteria with the
        ' "Decimal" type, not a converted number.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Promo_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter. values must not be Nothing, because Count is read before anything else
    ''' and would throw NullReferenceException. An empty list adds no filter.
    ''' </summary>
    Public Sub SetWhere_Promo_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' When the list has items, the rest of the method builds the criterion one property at a
        ' time instead of calling AddCriteria, so no value type is given.
        If values.Count = 0 Then Exit Sub
        ' The criterion comes from NewQueryCriteria and is filled in field by field. No data type
        ' is set, and the items are not checked to be numeric.
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        ' The column name is set as a plain string literal, so a renamed view column has to be
        ' changed here and in the four sibling Promo_Dtl_ID methods.
        criteria.colname = "Promo_Dtl_ID"
        ' The operator is given through the qualified GalriVik.DataqueryOps name. It is the same
        ' enum the AddCriteria calls use unqualified.
        criteria.op = GalriVik.DataqueryOps.InQuery
        ' The caller's list is assigned as it is, with no trimming, de-duplication or numeric
        ' check of its items. For example, "5", " 5" and "5" stay three separate entries.
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Takes no input and always adds the test. String.Empty fills the value argument, and only the
    ''' column, type and operator carry meaning.
    ''' </summary>
    Public Sub SetWhere_Promo_Dtl_ID_IsNull()
        ' Unlike the guarded filters, calling this twice passes two identical null tests to
        ' AddCriteria, because nothing checks what was added before.
        m_DataQuery.AddCriteria("Promo_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of the IsNull filter above. It takes no input and always passes the not-null
    ''' test on Promo_Dtl_ID, with String.Empty in the unused value slot.
    ''' </summary>
    Public Sub SetWhere_Promo_Dtl_ID_IsNotNull()
        ' "Decimal" is kept as the type even though no number is compared, so the type argument
        ' matches the other Promo_Dtl_ID criteria.
        m_DataQuery.AddCriteria("Promo_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rules as the Promo_Dtl_ID filters. An Item_ID of zero cannot be matched through this
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        ' Nothing is tested before Trim is called, so a Nothing argument exits here instead of
        ' throwing NullReferenceException.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Zero is skipped and out-of-range text can overflow CDec, as in the Promo_Dtl_ID Equals
        ' filter.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero is accepted here, unlike the Equals form.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        ' Same blank guard as the Equals form. Only the numeric check below differs, because there
        ' is no CDbl test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' For input "0", IsNumeric is True and the raw text "0" is passed, giving Item_ID greater
        ' than zero. The Equals form drops the same input.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Nothing throws and an empty list adds nothing. The strings are not checked for being
    ''' numeric.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at this Count read, before any criterion is created.
        If values.Count = 0 Then Exit Sub
        ' Me.DataQuery is used here, while the other Item_ID filters use m_DataQuery directly.
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Item_ID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        ' The list items are strings even though the column is handled as Decimal by the other
        ' Item_ID filters.
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' No input and no guard. Each call passes a null test on Item_ID with "Decimal" as the type.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        ' String.Empty only fills the value parameter that AddCriteria expects. The IsNull
        ' operator is what carries the meaning.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of SetWhere_Item_ID_IsNull with the IsNotNull operator. It is also unconditional.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        ' The column, type and empty value are the same as in the IsNull call above. Only the
        ' operator differs.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same guards as the other numeric Equals filters: blank, non-numeric and zero input all add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_Equals(value As String)
        ' Blank input leaves through this line. Non-numeric and zero input fall through to the
        ' next line, where the condition fails.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Worked case: "42" gives IsNumeric True, CDbl 42 (nonzero, so True) and CDec 42D. "-7"
        ' also passes, because any nonzero Double converts to True. "0.0" converts to 0 and adds
        ' nothing.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("Promo_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw string is passed on after the IsNumeric check.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_GreaterThan(value As String)
        ' Whitespace-only input is rejected here, but surrounding spaces in valid input stay in
        ' the string that is passed on.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The unconverted text travels with the "Decimal" type. Any conversion to a number happens
        ' inside AddCriteria or later, not in this method.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IN_List(ByVal values As List(Of String))
        ' Count is read before anything else, so an empty list adds nothing and Nothing throws.
        If values.Count = 0 Then Exit Sub
        ' The criterion object comes from NewQueryCriteria. The three assignments that follow are
        ' all this method sets on it.
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Promo_ID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        ' Items are assigned as given. A list such as {"12", "x"} is accepted here with no numeric
        ' check.
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always passes the null test on Promo_ID. There is no input to check.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IsNull()
        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always passes the not-null test on Promo_ID, typed "Decimal" like the other Promo_ID
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IsNotNull()
        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive text equality, because no fifth argument is passed. EqualsNoCase differs only
    ''' by passing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        ' Whitespace-only text is ignored. Otherwise the value is sent untrimmed, so leading or
        ' trailing spaces take part in the match.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' No fifth argument is passed here, unlike the Contains, StartsWith, EndsWith and
        ' EqualsNoCase forms, which pass True.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match with the fifth argument True, which is also the flag that separates
    ''' EqualsNoCase from Equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        ' Same blank guard as every text filter. A value of " ab" passes because Trim leaves "ab",
        ' and it is sent with its leading space.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The True flag is passed for Contains here and for every Contains filter in this class.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match with the same True flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        ' Whitespace-only input adds nothing. Any other text is used as the prefix exactly as
        ' given, including spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' StartsWith uses the True flag, like Contains and EndsWith.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match with the same True flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        ' Blank input exits. A suffix with trailing spaces keeps them, so "ab " and "ab" are
        ' different suffixes.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' EndsWith with the True flag, matching the other pattern operators.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Uses the same Equal operator as SetWhere_Name_TX_Equals. Only the trailing True sets it
    ''' apart.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        ' Same guard as the case-sensitive Equals. Only the AddCriteria call differs.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Passes the same column, value, type and operator as SetWhere_Name_TX_Equals, plus True.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Chooses the operator from a code: "C" contains, "E" case-sensitive equality, "SW"
    ''' starts-with, "EW" ends-with, "ENC" equality with the True flag. Codes are matched exactly
    ''' and case-sensitively, so "c" or " E" adds no filter. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, ByVal QueryOption As String)
        ' A blank value adds nothing whatever the code is.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The code is compared with "=" on strings. In Visual Basic a Nothing string compares
        ' equal to String.Empty, so Nothing and "" both take the "E" branch.
        If QueryOption = "C" Then
            ' The "C" code gives exactly the same criterion as SetWhere_Name_TX_Contains.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' "E", "" and Nothing all end here, so equality without the True flag is the default
            ' when no code is given.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            ' The "SW" code gives the same call as SetWhere_Name_TX_StartsWith.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            ' The "EW" code gives the same call as SetWhere_Name_TX_EndsWith.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' The "ENC" code gives the same call as SetWhere_Name_TX_EqualsNoCase. A code that
            ' matches none of the branches falls past End If and adds nothing.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list adds no filter.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' Nothing throws on this Count read. An empty list returns before NewQueryCriteria is
        ' called.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Name_TX"
        criteria.op = GalriVik.DataqueryOps.InQuery
        ' Name_TX values are passed as given, so the case and spacing of each item are kept.
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Takes no input and always adds the null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        ' Typed "String" here, while the numeric null tests use "Decimal". The value slot is
        ' String.Empty in both cases.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Name_TX with the "String" type.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality. Use EqualsNoCase or the "ENC" option for the True-flag variant.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(value As String)
        ' Nothing and whitespace-only input exit. Anything else is sent untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Case-sensitive form because no fifth argument is passed. "Red" and "red" are different
        ' values here.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(value As String)
        ' Same blank rule as the other text filters.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The value is sent as given, so " red" with a leading space is part of the pattern.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix filter on Style_TX. Blank input adds nothing, and the prefix is used untrimmed with
    ''' the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(value As String)
        ' Whitespace-only input stops here before any call to AddCriteria.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Same call shape as the Name_TX StartsWith filter, with only the column name changed.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Style_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(value As String)
        ' The guard trims only for the test. The untrimmed value is what reaches the EndsWith
        ' criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as Equals, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(value As String)
        ' Same guard as SetWhere_Style_TX_Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The single difference from the Equals form is the trailing True argument.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX. Empty or Nothing means "E", and unknown
    ''' codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(value As String, ByVal QueryOption As String)
        ' The value is checked first, so a blank value adds nothing even when the code is valid.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Code comparison is exact. "c" or "C " does not match "C" and falls through all the
        ' branches.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Reached by "E", "" or Nothing. This is the case-sensitive equality with no flag.
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            ' "SW" maps to the prefix criterion with True.
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            ' "EW" maps to the suffix criterion with True.
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" maps to equality with True. Codes not listed in any branch leave without
            ' adding a filter.
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws here. An empty list returns early.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Style_TX"
        criteria.op = GalriVik.DataqueryOps.InQuery
        ' Style values go in as given, with no trimming or case change.
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Style_TX null test with the "String" type.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        ' String.Empty fills the value parameter. It is not compared against the column.
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Style_TX not-null test.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNotNull()
        ' The arguments match the IsNull call except for the operator.
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on Size_TX, untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(value As String)
        ' Blank input exits, and other text keeps its spaces when sent.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Without a fifth argument this is the case-sensitive form. "M" and "m" are different
        ' sizes here.
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(value As String)
        ' Whitespace-only input is ignored by this trim test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Substring match on Size_TX with the True flag.
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix filter on Size_TX, passing True. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(value As String)
        ' Same blank guard as the other Size_TX filters.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix filter on Size_TX, passing True. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(value As String)
        ' Trim is used only for this test. The original value is what gets sent.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Equality on Size_TX with the True flag. It has the same guard as the case-sensitive Equals.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(value As String)
        ' Blank input exits before AddCriteria.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX(value As String, ByVal QueryOption As String)
        ' Blank values add nothing whatever the code is.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Exact, case-sensitive code match. "sw" does not select the prefix branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' The default branch: "E", an empty code or a Nothing code gives equality with no
            ' flag.
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" adds equality with True. Any unlisted code adds nothing.
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped. A Nothing list throws NullReferenceException on Count.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Size_TX"
        criteria.op = GalriVik.DataqueryOps.InQuery
        ' The caller's size strings are assigned as the in-values without changes.
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' No guard. It always passes the null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' No guard. It always passes the not-null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. A Color_ID of zero adds no filter.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(value As String)
        ' Blank input exits here. Text such as "blue" fails IsNumeric on the next line.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' CDec can overflow on large exponent input that IsNumeric accepts.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw string is passed on, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(value As String)
        ' Whitespace-only input is turned away before the numeric check.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "0" is accepted and sent as text, so the filter becomes Color_ID greater than zero.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. Items go in unchecked.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        ' Nothing throws at Count. An empty list returns.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Color_ID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        ' The strings are not converted to numbers before being assigned.
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Unconditional null test on Color_ID with the "Decimal" type.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. Zero and blank input add no filter.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(value As String)
        ' Nothing or blank text exits without a filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "3.5" passes and is sent as 3.5D without rounding. "0" and "-0" give CDbl 0, so they add
        ' nothing.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw string is passed on, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(value As String)
        ' Blank input adds no filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The raw text is sent with the "Decimal" type. Only IsNumeric decides whether the call
        ' happens.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws here. An empty list is skipped.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Mfg_ID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        ' Mfg_ID values are assigned as strings.
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always passes the Mfg_ID null test.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always passes the Mfg_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on Promo_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Equals(value As String)
        ' Whitespace-only names exit. Other text is sent untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Promo_Name_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Promo_Name_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Promo_Name_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Equality on Promo_Name_TX with the True flag, the flagged twin of the Equals form above.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX(value As String, ByVal QueryOption As String)
        ' The value guard runs before the code is looked at.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Codes are compared exactly. Nothing and "" are treated alike by Visual Basic string
        ' comparison and go to the "E" branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Default branch for "E", "" and Nothing: equality without the flag.
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" adds flagged equality. Unmatched codes such as "X" add nothing.
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IN_List(ByVal values As List(Of String))
        ' Count is read first, so Nothing throws and an empty list adds nothing.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Promo_Name_TX"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always passes the Promo_Name_TX null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always passes the Promo_Name_TX not-null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. A Store_ID of zero adds no filter.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        ' Nothing and blank text leave here without a filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' As with the other numeric Equals filters, zero fails the CDbl test and overflow surfaces
        ' from CDec.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw string is passed on, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        ' Blank input is rejected. Numeric text then goes on as it is.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' A value such as "100" is sent as the string "100" with the "Decimal" type, giving
        ' Store_ID greater than 100.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. Items go in unchecked.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' An empty list returns. A Nothing list throws on Count.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Store_ID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Unconditional Store_ID null test.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional Store_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on the full date and time, since no truncation is asked for. Text that IsDate
    ''' rejects is ignored silently, and both IsDate and CDate parse by the current culture.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Equals(value As String)
        ' Blank text leaves before IsDate is called.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' CDate keeps any time part of the text. Text with a time of 14:30 compares against that
        ' exact time, and text without one compares against midnight.
        If IsDate(value) Then m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Two-argument overload. It always truncates, so callers get whole-day behaviour unless they
    ''' pass False.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates to the three-argument overload with TruncDateField set to True. A call with a
        ' blank end value therefore becomes a truncated single-date equality.
        SetWhere_Start_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Filters Start_DT between two dates, or on the start date alone when the end is missing or
    ''' unparsable. TruncDateField is copied to the criterion in both cases.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start is checked for blank. A blank or Nothing end falls to the single-date
        ' branch, because IsDate returns False for it.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both ends must parse for a Between criterion. Their order is not checked.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Between branch. The same Start_DT column gets both a start value and an end value on
            ' one criterion.
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Start_DT"
            ' CDate is safe to call here because IsDate accepted StartValue in the If condition.
            crit.value = CDate(StartValue)
            ' EndValue also passed IsDate above, so it converts without throwing.
            crit.Endvalue = CDate(EndValue)
            crit.op = GalriVik.DataqueryOps.Between
            ' The caller's flag is copied unchanged. With the two-argument overload it is True.
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Reached when the start parses and the end does not, for example a blank end or an
            ' end of "abc".
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Start_DT"
            crit.value = CDate(StartValue)
            crit.op = GalriVik.DataqueryOps._Equals
            ' With the two-argument overload this is True, so the fields set here equal those set
            ' by SetWhere_Start_DT_DateTrunc for the same start text.
            crit.TruncDate = TruncDateField
            ' The data type is set on this branch but not on the Between branch.
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, whatever the range overloads default to. This is the way to ask for a day
    ''' match on a single value.
    ''' </summary>
    Public Sub SetWhere_Start_DT_DateTrunc(value As String)
        ' Blank input exits before IsDate.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Unparsable text adds nothing and raises no error.
        If IsDate(value) Then
            ' Built directly instead of through AddCriteria, because AddCriteria is never given a
            ' truncation setting in this class.
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Start_DT"
            crit.value = CDate(value)
            crit.op = GalriVik.DataqueryOps._Equals
            ' Hard-coded True. Unlike the Range overloads, the caller cannot turn truncation off
            ' here.
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No guard. An unset DateTime argument is DateTime.MinValue and is passed through like any
    ''' other value.
    ''' </summary>
    Public Sub SetWhere_Start_DT_GreaterThan(value As DateTime)
        ' The parameter is a DateTime, so there is no text parsing and no blank check. Every call
        ' adds the criterion.
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No guard. DateTime.MinValue is passed through as is.
    ''' </summary>
    Public Sub SetWhere_Start_DT_LessThan(value As DateTime)
        ' Same pattern as GreaterThan, with the LessThan operator on Start_DT.
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Takes no input and always adds the null test on Start_DT.
    ''' </summary>
    Public Sub SetWhere_Start_DT_IsNull()
        ' The value slot holds String.Empty even though the column type is "DateTime".
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Start_DT with the "DateTime" type.
    ''' </summary>
    Public Sub SetWhere_Start_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Full date-and-time equality without truncation. Unparsable text is ignored.
    ''' </summary>
    Public Sub SetWhere_End_DT_Equals(value As String)
        ' Blank text adds nothing. Parsing uses the current culture through IsDate and CDate.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Goes through AddCriteria, which has no truncation argument, so the time part of the text
        ' takes part in the match.
        If IsDate(value) Then m_DataQuery.AddCriteria("End_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The default overload turns truncation on.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with True, so the default End_DT range and single-date match work on whole
        ' days.
        SetWhere_End_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as SetWhere_Start_DT_Range, applied to End_DT.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank end with a valid start falls to equality on the start value.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both values must parse for Between, and their order is not checked.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Both values parsed, so a Between criterion is built on End_DT.
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "End_DT"
            ' StartValue becomes the lower value and EndValue the upper one exactly as passed.
            ' They are not swapped.
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = GalriVik.DataqueryOps.Between
            ' The caller's truncation flag is stored on the Between criterion as well.
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Start-only branch: equality on End_DT using the start text.
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "End_DT"
            crit.value = CDate(StartValue)
            crit.op = GalriVik.DataqueryOps._Equals
            ' True from the two-argument overload, and whatever the caller passed in the
            ' three-argument form.
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Always truncates End_DT to the day.
    ''' </summary>
    Public Sub SetWhere_End_DT_DateTrunc(value As String)
        ' Blank input exits. Unparsable text then fails IsDate and adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "End_DT"
            crit.value = CDate(value)
            crit.op = GalriVik.DataqueryOps._Equals
            ' Always True in this method, whatever the Range overload defaults are.
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No guard. Any DateTime, including MinValue, becomes a criterion.
    ''' </summary>
    Public Sub SetWhere_End_DT_GreaterThan(value As DateTime)
        ' DateTime parameter with no guard. Each call adds the criterion.
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan on End_DT. There is no guard, so DateTime.MinValue and any other value are passed
    ''' straight through.
    ''' </summary>
    Public Sub SetWhere_End_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional End_DT null test typed "DateTime".
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional End_DT not-null test typed "DateTime".
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNotNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on Promo_Type.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Equals(value As String)
        ' Nothing and whitespace-only input exit. Other text is sent unchanged.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Promo_Type with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Promo_Type with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Promo_Type with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Equality on Promo_Type with the True flag. It is otherwise identical to
    ''' SetWhere_Promo_Type_Equals.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Promo_Type(value As String, ByVal QueryOption As String)
        ' The value must be non-blank for any branch to run.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "C" selects Contains. The comparison is exact and case-sensitive.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" selects flagged equality. An unlisted code passes through the If block without
            ' a call.
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_IN_List(ByVal values As List(Of String))
        ' Nothing throws here, and an empty list adds nothing.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Promo_Type"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Promo_Type null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_IsNull()
        m_DataQuery.AddCriteria("Promo_Type", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Promo_Type not-null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Type", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' PrimaryItemNum is filtered as text, so "007" and "7" are different values here.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_Equals(value As String)
        ' Blank input exits. The guard does not look for digits, so "A-12" is accepted.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Compared as a string. " 7" with a leading space differs from "7".
        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on PrimaryItemNum with True. "12" would match inside "A120" as text.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on PrimaryItemNum with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on PrimaryItemNum with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on PrimaryItemNum. It uses the same guard as the Equals form.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum(value As String, ByVal QueryOption As String)
        ' A blank value adds nothing whatever the code is.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Default branch for "E", "" and Nothing: equality without the flag.
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. The list items are compared as strings.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list adds nothing.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "PrimaryItemNum"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the PrimaryItemNum null test with the "String" type.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_IsNull()
        m_DataQuery.AddCriteria("PrimaryItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the PrimaryItemNum not-null test.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_IsNotNull()
        m_DataQuery.AddCriteria("PrimaryItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. A Vendor_ID of zero adds no filter.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        ' Blank input exits before the numeric test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "12abc" fails IsNumeric and adds nothing. "0" passes IsNumeric, but CDbl gives 0, which
        ' converts to False, so nothing is added.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw string is passed on, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        ' Blank input exits. Non-numeric text is then dropped by IsNumeric.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        ' Empty list returns. A Nothing list throws.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Vendor_ID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Vendor_ID null test.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Vendor_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(value As String)
        ' Whitespace-only names exit. Other names keep their spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Vendor_Name_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Vendor_Name_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Vendor_Name_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Vendor_Name_TX. It uses the same guard as the Equals form.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(value As String, ByVal QueryOption As String)
        ' The value is checked before the code, so a blank value with code "C" still adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        ' Count guard: Nothing throws, an empty list adds nothing.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Vendor_Name_TX"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Vendor_Name_TX null test.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Vendor_Name_TX not-null test.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Price equality. A RegPrice of zero is matched too.
    ''' </summary>
    Public Sub SetWhere_RegPrice_Equals(value As String)
        ' Blank input exits. Unlike the ID filters, there is no zero check after this line.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Only IsNumeric gates the call, so "0" becomes 0D and "2.50" becomes 2.5D. CDec can still
        ' throw on text too large for Decimal.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("RegPrice", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero is accepted, so "0" selects prices above zero.
    ''' </summary>
    Public Sub SetWhere_RegPrice_GreaterThan(value As String)
        ' Blank input exits before IsNumeric.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "9.99" is passed as the string "9.99" with the "Decimal" type, giving RegPrice greater
        ' than 9.99.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("RegPrice", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. The price strings are passed without numeric checks.
    ''' </summary>
    Public Sub SetWhere_RegPrice_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. A Nothing list throws on Count.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "RegPrice"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the RegPrice null test.
    ''' </summary>
    Public Sub SetWhere_RegPrice_IsNull()
        m_DataQuery.AddCriteria("RegPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the RegPrice not-null test.
    ''' </summary>
    Public Sub SetWhere_RegPrice_IsNotNull()
        m_DataQuery.AddCriteria("RegPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. Zero and blank input add no filter.
    ''' </summary>
    Public Sub SetWhere_RegPriceId_Equals(value As String)
        ' Blank input exits. Zero is rejected on the next line through the CDbl test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Unlike RegPrice, this column has the CDbl condition, so "0" adds nothing while "15" adds
        ' RegPriceId = 15D.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("RegPriceId", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on RegPriceId. Zero is allowed, and the raw numeric text is passed with the
    ''' "Decimal" type.
    ''' </summary>
    Public Sub SetWhere_RegPriceId_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("RegPriceId", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on RegPriceId. Nothing throws on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_RegPriceId_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "RegPriceId"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the RegPriceId null test.
    ''' </summary>
    Public Sub SetWhere_RegPriceId_IsNull()
        m_DataQuery.AddCriteria("RegPriceId", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the RegPriceId not-null test.
    ''' </summary>
    Public Sub SetWhere_RegPriceId_IsNotNull()
        m_DataQuery.AddCriteria("RegPriceId", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Price equality. A GroupPrice of zero is matched too.
    ''' </summary>
    Public Sub SetWhere_GroupPrice_Equals(value As String)
        ' Blank input exits. There is no zero check for this price column.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "0" is accepted and becomes 0D, matching GroupPrice rows equal to zero.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("GroupPrice", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw string is passed on, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_GroupPrice_GreaterThan(value As String)
        ' Blank input exits before the numeric check.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("GroupPrice", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on GroupPrice. A Nothing list throws on Count, an empty list adds nothing,
    ''' and the items are not checked to be numeric.
    ''' </summary>
    Public Sub SetWhere_GroupPrice_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "GroupPrice"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the GroupPrice null test.
    ''' </summary>
    Public Sub SetWhere_GroupPrice_IsNull()
        m_DataQuery.AddCriteria("GroupPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the GroupPrice not-null test.
    ''' </summary>
    Public Sub SetWhere_GroupPrice_IsNotNull()
        m_DataQuery.AddCriteria("GroupPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. Zero and blank input add no filter.
    ''' </summary>
    Public Sub SetWhere_GroupPriceId_Equals(value As String)
        ' Blank input exits. Zero fails the CDbl condition on the next line.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "0" adds nothing because CDbl 0 converts to False. "8" adds GroupPriceId = 8D.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("GroupPriceId", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on GroupPriceId. The raw numeric text is passed, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_GroupPriceId_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("GroupPriceId", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on GroupPriceId. Count guard, with the items assigned unchecked.
    ''' </summary>
    Public Sub SetWhere_GroupPriceId_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "GroupPriceId"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the GroupPriceId null test.
    ''' </summary>
    Public Sub SetWhere_GroupPriceId_IsNull()
        m_DataQuery.AddCriteria("GroupPriceId", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the GroupPriceId not-null test.
    ''' </summary>
    Public Sub SetWhere_GroupPriceId_IsNotNull()
        m_DataQuery.AddCriteria("GroupPriceId", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. A Promo_Split_Price_NR of zero is matched too.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_Equals(value As String)
        ' Blank input exits. No zero check follows.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "0" passes IsNumeric and becomes 0D, so zero values can be matched on this column.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Promo_Split_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Promo_Split_Price_NR. Blank or non-numeric text adds nothing, and the raw
    ''' text is passed on.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Promo_Split_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on Promo_Split_Price_NR. Nothing throws on Count, and an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Promo_Split_Price_NR"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Promo_Split_Price_NR null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Promo_Split_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Promo_Split_Price_NR not-null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Split_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on Activ_YN, so "y" does not match "Y". EqualsNoCase passes the True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        ' Blank input exits. A value of "Y " with a trailing space is sent as it stands.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Activ_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Activ_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Activ_YN. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, ByVal QueryOption As String)
        ' The value guard comes first, so a blank value adds nothing for any code.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' Count guard: Nothing throws, an empty list adds nothing.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Activ_YN"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Activ_YN null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Activ_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. Zero and blank input add no filter.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_Equals(value As String)
        ' Blank input exits. Zero is excluded by the CDbl test on the next line.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("PromoPrice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on PromoPrice_ID. Zero is accepted, and the raw numeric text is passed with the
    ''' "Decimal" type.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("PromoPrice_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on PromoPrice_ID. A Nothing list throws, an empty list adds nothing, and
    ''' the items are unchecked.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "PromoPrice_ID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the PromoPrice_ID null test.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_IsNull()
        m_DataQuery.AddCriteria("PromoPrice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the PromoPrice_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_IsNotNull()
        m_DataQuery.AddCriteria("PromoPrice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Price equality. A PromoPrice_NR of zero is matched too.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_NR_Equals(value As String)
        ' Blank input exits. No zero check for this price column.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "0" becomes 0D and is matched. Text too large for Decimal can throw from CDec.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("PromoPrice_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw string is passed on, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_NR_GreaterThan(value As String)
        ' Blank input exits before IsNumeric.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("PromoPrice_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on PromoPrice_NR. Count guard, with the price strings assigned unchecked.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_NR_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "PromoPrice_NR"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the PromoPrice_NR null test.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_NR_IsNull()
        m_DataQuery.AddCriteria("PromoPrice_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the PromoPrice_NR not-null test.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_NR_IsNotNull()
        m_DataQuery.AddCriteria("PromoPrice_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. Zero and blank input add no filter.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_ID_Equals(value As String)
        ' Blank input exits. Zero fails the CDbl test that follows.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("MixMatchPrice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on MixMatchPrice_ID. The raw numeric text is passed, and "0" is accepted.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("MixMatchPrice_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on MixMatchPrice_ID. Nothing throws, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_ID_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "MixMatchPrice_ID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the MixMatchPrice_ID null test.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_ID_IsNull()
        m_DataQuery.AddCriteria("MixMatchPrice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the MixMatchPrice_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_ID_IsNotNull()
        m_DataQuery.AddCriteria("MixMatchPrice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Price equality. A MixMatchPrice_NR of zero is matched too.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_NR_Equals(value As String)
        ' Blank input exits. No zero check follows.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Only IsNumeric gates this call, so "0" is sent as 0D.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("MixMatchPrice_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on MixMatchPrice_NR. The raw numeric text is passed, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("MixMatchPrice_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on MixMatchPrice_NR. Count guard, with the items unchecked.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_NR_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "MixMatchPrice_NR"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the MixMatchPrice_NR null test.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_NR_IsNull()
        m_DataQuery.AddCriteria("MixMatchPrice_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the MixMatchPrice_NR not-null test.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_NR_IsNotNull()
        m_DataQuery.AddCriteria("MixMatchPrice_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. Zero and blank input add no filter.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_Equals(value As String)
        ' Blank input exits. Zero is excluded by the CDbl condition.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("MixMatchID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on MixMatchID. The raw numeric text is passed, and zero is accepted.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("MixMatchID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on MixMatchID. A Nothing list throws, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "MixMatchID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the MixMatchID null test.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_IsNull()
        m_DataQuery.AddCriteria("MixMatchID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the MixMatchID not-null test.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_IsNotNull()
        m_DataQuery.AddCriteria("MixMatchID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Mix_Match_CD is filtered as text, while Ref_Unit_CD further down is filtered as Decimal.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_Equals(value As String)
        ' Blank input exits. There is no numeric check because the column is typed "String".
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Ref_Mix_Match_CD with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Ref_Mix_Match_CD with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Ref_Mix_Match_CD with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Ref_Mix_Match_CD. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD(value As String, ByVal QueryOption As String)
        ' Blank values add nothing for any code.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_IN_List(ByVal values As List(Of String))
        ' Count guard: Nothing throws, an empty list adds nothing.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Ref_Mix_Match_CD"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Ref_Mix_Match_CD null test typed "String".
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Ref_Mix_Match_CD not-null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Quantity equality. A Mix_Match_Qty of zero is matched too.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_Equals(value As String)
        ' Blank input exits. No zero check follows for this quantity.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "0" becomes 0D and matches zero quantities. "2.5" is sent as 2.5D with no rounding.
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Mix_Match_Qty", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than on Mix_Match_Qty. "0" is sent as text, giving quantities above zero.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Mix_Match_Qty", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Membership filter on Mix_Match_Qty. A Nothing list throws, an empty list adds nothing, and
    ''' the items are unchecked.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Mix_Match_Qty"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Mix_Match_Qty null test.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_IsNull()
        m_DataQuery.AddCriteria("Mix_Match_Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Mix_Match_Qty not-null test.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Mix_Match_Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on PromoActive_YN, a separate column from Activ_YN.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_Equals(value As String)
        ' Blank input exits. Other text is sent with its spacing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on PromoActive_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on PromoActive_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on PromoActive_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on PromoActive_YN. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN(value As String, ByVal QueryOption As String)
        ' The value is checked before the code, and codes are matched exactly.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Membership filter on PromoActive_YN. A Nothing list throws on Count, and an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "PromoActive_YN"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the PromoActive_YN null test.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_IsNull()
        m_DataQuery.AddCriteria("PromoActive_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the PromoActive_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_IsNotNull()
        m_DataQuery.AddCriteria("PromoActive_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        ' Blank input exits. Other text is sent untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Creat_BY with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Creat_BY with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Creat_BY. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, ByVal QueryOption As String)
        ' Blank values exit before any code comparison.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Membership filter on Creat_BY. A Nothing list throws, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Creat_BY"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Creat_BY null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Creat_BY not-null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Full date-and-time equality without truncation, so a value with no time part matches only
    ''' midnight unless DateTrunc is used.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        ' Blank input exits. Unparsable text fails IsDate on the next line and adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The parsed value keeps its time, because AddCriteria gets no truncation setting.
        If IsDate(value) Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The default overload turns truncation on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with True, so the two-argument Creat_DT range works on whole days.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as SetWhere_Start_DT_Range, applied to Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for blank. EndValue may be Nothing, and IsDate then returns
        ' False.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both parse: a Between criterion on Creat_DT. Only the start parses: the equality branch
        ' below.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Creat_DT"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = GalriVik.DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Start-only equality on Creat_DT with the caller's truncation flag and the "DateTime"
            ' type.
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Creat_DT"
            crit.value = CDate(StartValue)
            crit.op = GalriVik.DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Always truncates Creat_DT to the day.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        ' Blank input exits. It always truncates when the text parses.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Creat_DT"
            crit.value = CDate(value)
            crit.op = GalriVik.DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No guard. DateTime.MinValue passes through.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        ' No guard on the DateTime argument. Each call adds a GreaterThan criterion on Creat_DT.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan on Creat_DT. There is no guard, and any DateTime value is passed through.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Always adds the Creat_DT null test typed "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Creat_DT not-null test.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        ' Blank input exits. Other text is sent untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Mod_BY with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Mod_BY with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Mod_BY with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Mod_BY. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, ByVal QueryOption As String)
        ' Blank values add nothing for any code.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Membership filter on Mod_BY. Nothing throws on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Mod_BY"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Mod_BY null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Mod_BY not-null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Full date-and-time equality without truncation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        ' Blank input exits. IsDate then filters out unparsable text.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' No truncation, so text whose time part is 09:15 matches only that exact moment on that
        ' day.
        If IsDate(value) Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The default overload turns truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with True to the three-argument overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as SetWhere_Start_DT_Range, applied to Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start is tested for blank. A blank start adds nothing even when the end is a
        ' valid date.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both values must parse for a Between criterion on Mod_DT.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Mod_DT"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = GalriVik.DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Start-only equality on Mod_DT with the caller's truncation flag.
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Mod_DT"
            crit.value = CDate(StartValue)
            crit.op = GalriVik.DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Always truncates Mod_DT to the day.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        ' Blank input exits. Parsed text always gets truncation.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Mod_DT"
            crit.value = CDate(value)
            crit.op = GalriVik.DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Mod_DT. There is no guard, and the DateTime argument is passed as given.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan on Mod_DT. There is no guard, and the DateTime argument is passed as given.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Always adds the Mod_DT null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Mod_DT not-null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Unit_CD is filtered as Decimal despite the _CD suffix. Blank, non-numeric and zero input
    ''' add no filter.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(value As String)
        ' Blank input exits. Text codes such as "KG" then fail IsNumeric and add nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "0" adds nothing because CDbl 0 converts to False. "4" adds Ref_Unit_CD = 4D.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw string is passed on, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(value As String)
        ' Blank input exits before IsNumeric.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. Items go in unchecked.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        ' Count guard: Nothing throws, an empty list adds nothing.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Ref_Unit_CD"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Ref_Unit_CD null test typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Ref_Unit_CD not-null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(value As String)
        ' Blank input exits. Other text is sent untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Unit_Name_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Unit_Name_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Unit_Name_TX with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Unit_Name_TX. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(value As String, ByVal QueryOption As String)
        ' The value guard runs before any code branch.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Membership filter on Unit_Name_TX. A Nothing list throws, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Unit_Name_TX"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Unit_Name_TX null test.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Unit_Name_TX not-null test.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on Combination_YN.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_Equals(value As String)
        ' Blank input exits. "y" and "Y" are different values in this case-sensitive form.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Combination_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Combination_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Combination_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Combination_YN. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Combination_YN(value As String, ByVal QueryOption As String)
        ' Blank values add nothing. Codes are compared exactly.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Membership filter on Combination_YN. Nothing throws on Count, and an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Combination_YN"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Combination_YN null test.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_IsNull()
        m_DataQuery.AddCriteria("Combination_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Combination_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_IsNotNull()
        m_DataQuery.AddCriteria("Combination_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on TransmitToScale_YN.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(value As String)
        ' Blank input exits. Other text is sent as it stands.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on TransmitToScale_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on TransmitToScale_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on TransmitToScale_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on TransmitToScale_YN. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(value As String, ByVal QueryOption As String)
        ' Blank values exit before the code is compared.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Membership filter on TransmitToScale_YN. A Nothing list throws, and an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "TransmitToScale_YN"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the TransmitToScale_YN null test.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the TransmitToScale_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case-sensitive equality on SendSpecialPrices_YN.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(value As String)
        ' Blank input exits. Other text is sent untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on SendSpecialPrices_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on SendSpecialPrices_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on SendSpecialPrices_YN with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on SendSpecialPrices_YN. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN(value As String, ByVal QueryOption As String)
        ' Blank values add nothing. An unlisted code also adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Membership filter on SendSpecialPrices_YN. Nothing throws on Count, and an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "SendSpecialPrices_YN"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the SendSpecialPrices_YN null test.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the SendSpecialPrices_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Price_Groups is a single text column. Equals compares the whole stored string, and Contains
    ''' matches part of it.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_Equals(value As String)
        ' Blank input exits. The whole untrimmed value is compared with the stored string.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Price_Groups with the True flag. "3" would match any stored text
    ''' containing that character.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Price_Groups with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Price_Groups with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Price_Groups. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Price_Groups(value As String, ByVal QueryOption As String)
        ' Blank values exit before any code comparison.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Membership filter on Price_Groups. Each item is compared with the whole stored string, not
    ''' split into parts here.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Price_Groups"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Price_Groups null test.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_IsNull()
        m_DataQuery.AddCriteria("Price_Groups", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Price_Groups not-null test.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_IsNotNull()
        m_DataQuery.AddCriteria("Price_Groups", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Vendor_Part_No is filtered as text, so leading zeros and spacing must match for Equals.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_Equals(value As String)
        ' Blank input exits. The part number is not checked for format.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Vendor_Part_No with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix match on Vendor_Part_No with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Suffix match on Vendor_Part_No with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Vendor_Part_No. It uses the same guard as Equals.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes and fallbacks as in SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No(value As String, ByVal QueryOption As String)
        ' Blank values add nothing for any code.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Membership filter on Vendor_Part_No. A Nothing list throws, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Vendor_Part_No"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Vendor_Part_No null test.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_IsNull()
        m_DataQuery.AddCriteria("Vendor_Part_No", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Vendor_Part_No not-null test.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Part_No", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality. A Scale_Dept_ID of zero adds no filter.
    ''' </summary>
    Public Sub SetWhere_Scale_Dept_ID_Equals(value As String)
        ' Blank input exits. Zero is rejected by the CDbl test on the next line.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "0" adds nothing. "-2" passes, because any nonzero value converts to True, and becomes
        ' -2D.
        If IsNumeric(value) AndAlso CDbl(value) Then m_DataQuery.AddCriteria("Scale_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw string is passed on, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Scale_Dept_ID_GreaterThan(value As String)
        ' Blank input exits before IsNumeric.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then m_DataQuery.AddCriteria("Scale_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Scale_Dept_ID_IN_List(ByVal values As List(Of String))
        ' Count guard: Nothing throws, an empty list adds nothing.
        If values.Count = 0 Then Exit Sub
        Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        criteria.colname = "Scale_Dept_ID"
        criteria.op = GalriVik.DataqueryOps.InQuery
        criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the Scale_Dept_ID null test typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Scale_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Scale_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the Scale_Dept_ID not-null test, the last of the column filters.
    ''' </summary>
    Public Sub SetWhere_Scale_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

End Class
