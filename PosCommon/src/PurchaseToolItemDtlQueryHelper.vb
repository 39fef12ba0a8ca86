' Builds filter criteria for a query over purchase-tool item detail rows, one column at a time, by
' adding entries to the m_DataQuery object inherited from GalriVik.BaseQueryHelper. A caller
' creates the helper and then calls any number of SetWhere_ methods. Each call either adds one
' criterion, through AddCriteria or NewQueryCriteria, or does nothing when its input fails the
' checks. Numeric columns offer Equals, GreaterThan and IsNull; text columns add Contains,
' StartsWith, EndsWith, EqualsNoCase and a QueryOption dispatcher; the two date columns add range
' and date-truncated forms. No method returns a value, so the criteria held by m_DataQuery are the
' only state the methods share.
Option Strict Off
Option Explicit On

''' <summary>
''' Every method writes into the inherited m_DataQuery and returns nothing, so one instance gathers
''' the criteria for one query. Column names are plain string literals with no compile-time check,
''' so renaming a column means editing every literal in its section.
''' </summary>
Public Class PurchaseToolItemDtlQueryHelper
	Inherits GalriVik.BaseQueryHelper
	''' <summary>
	''' Creates no state of its own. Every SetWhere method dereferences m_DataQuery without a null
	''' check, so the base construction has to leave m_DataQuery usable before any of them runs.
	''' </summary>
	Public Sub New()
		MyBase.New()
	End Sub

    '***** Begin Item_ID Query Code *****

    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' The AndAlso chain short-circuits from left to right. The Nothing test has to come before
        ' value.Trim, or a null input would throw NullReferenceException. IsNumeric has to pass
        ' before CDbl, or text such as "abc" would throw InvalidCastException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' Zero means no filter: "0", " 0.00 " and "-0" all give CDbl = 0 and add nothing,
            ' while " 42 " passes every test and adds Item_ID = 42 as a Decimal. A number outside
            ' the Decimal range, such as "1E30", passes IsNumeric and CDbl, but CDec then throws
            ' OverflowException.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan has no zero check, so "0" works as a lower bound here and adds Item_ID &gt; 0.
    ''' Negative text such as "-3" also passes IsNumeric and is accepted.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Blank and Nothing inputs are dropped the same way as in the Equals method above. Text
        ' like "12a" fails IsNumeric, so nothing is added and no conversion is attempted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The original string, including any spaces around it, goes to AddCriteria rather than
            ' a CDec result; the "Decimal" tag is the only type information sent with it.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Takes no argument and has no guard, so each call adds one IsNull criterion, even when
    ''' another Item_ID criterion was already added. Calling it twice adds two identical entries.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Item_ID Query Code *****

    '***** Begin Name_TX Query Code *****

    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' A value made only of spaces, such as "   ", trims to empty and is skipped. A value with
        ' content keeps its spaces, because only the check uses Trim: " Bolt " is passed
        ' untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Plain Equals calls AddCriteria with four arguments. SetWhere_Name_TX_EqualsNoCase
            ' below builds the same criterion and adds True as a fifth.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Every text column in this class gets the same family of methods: Equals, Contains,
    ''' StartsWith, EndsWith, EqualsNoCase, a QueryOption dispatcher and IsNull. All of them except
    ''' IsNull share this blank-or-Nothing guard.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the last
            ' AddCriteria argument. Only plain Equals leaves it out, and that is the only
            ' difference between Equals and EqualsNoCase.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is passed exactly as received, so a prefix typed with a trailing space,
            ' such as "Bol ", reaches AddCriteria with that space.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Uses the EndsWith operator with the same trailing True as Contains. Whitespace-only
            ' input is still rejected by the Trim check above.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Produces the same criterion as calling SetWhere_Name_TX with option "ENC".
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code to one of five match modes: "C", "E", "SW", "EW" or "ENC". A code
    ''' that matches none of the branches, such as "X", passes the value check but adds nothing, and
    ''' no error is raised.
    ''' </summary>
    Public Overloads Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before the option is read, so a blank value adds nothing, whatever
        ' QueryOption holds.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The VB string = operator treats Nothing as equal to String.Empty, so a QueryOption
            ' of Nothing takes the Equals branch below, the same as an empty one.
            If QueryOption = "C" Then              'Contains
                ' ("olt", "C") adds the same Contains criterion as
                ' SetWhere_Name_TX_Contains("olt"), trailing True included.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' Both "E" and an empty option arrive here and get the four-argument Equals
                ' criterion. The branches are tested from top to bottom and the first match wins.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                ' "SW" gives the same criterion as SetWhere_Name_TX_StartsWith.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                ' "EW" gives the same criterion as SetWhere_Name_TX_EndsWith.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives the same criterion as SetWhere_Name_TX_EqualsNoCase: the Equals
                ' operator plus the trailing True.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unguarded: every call adds an IsNull criterion on Name_TX, with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Name_TX Query Code *****

    '***** Begin Desc_TX Query Code *****

    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        ' Same guard as the Name_TX methods. Nothing is tested before Trim, so a missing
        ' description never throws; "  " is skipped, while " a " is kept with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a separate criterion. Calling Contains with "steel" and then with "wide"
    ''' leaves two Desc_TX criteria rather than replacing the first.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Pairs with option "SW" in SetWhere_Desc_TX; both send the Startswith operator with the
    ''' trailing True.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Pairs with option "EW" in SetWhere_Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Desc_TX_Equals only by the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch table as SetWhere_Name_TX, applied to Desc_TX. ("wide", "EW") adds an EndsWith
    ''' criterion, ("wide", "X") adds nothing, and (" ", "C") adds nothing because the value check
    ''' fails first.
    ''' </summary>
    Public Overloads Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" reaches the Contains operator with the trailing True, like
            ' SetWhere_Desc_TX_Contains.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' Reached for "E", for an empty option and for Nothing, since VB string equality
                ' treats Nothing as an empty string.
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" sends the Equals operator with the trailing True, matching
                ' SetWhere_Desc_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Takes no input, so nothing can stop it; each call adds one IsNull criterion on Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Desc_TX Query Code *****

    '***** Begin Category_ID Query Code *****

    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' Numeric guard: not Nothing, not blank, IsNumeric, and not zero. The checks are ordered
        ' so that CDbl only ever sees text that IsNumeric has accepted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' " 5 " becomes 5D and adds Category_ID = 5, while "0" and "0.0" fail the zero test
            ' and add nothing. An Equals filter can therefore never select Category_ID 0.
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negative numbers, so "0" adds Category_ID &gt; 0. Blank, Nothing and
    ''' non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' Passes the untrimmed input string as the value, not a Decimal, together with the
            ' "Decimal" type tag.
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on every call; the method has no input to validate.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Category_ID Query Code *****

    '***** Begin Sub_Category_ID Query Code *****

    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        ' Same numeric guard as Category_ID. A Nothing value stops at the first test, so Trim is
        ' never called on it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' " 12 " passes and adds Sub_Category_ID = 12 as a Decimal; "-0.0" yields CDbl 0 and
            ' is skipped like "0".
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero check here, so "0" and negative values such as "-1" both add a GreaterThan
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The value goes to AddCriteria as text, exactly as the caller passed it.
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Unconditional; repeated calls add repeated IsNull criteria.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Sub_Category_ID Query Code *****

    '***** Begin Style_TX Query Code *****

    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        ' Style_TX uses the text-column guard. Nothing and whitespace-only strings are dropped
        ' without error; anything else is passed with its spaces intact.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True; see the Name_TX section for how this family passes its
    ''' arguments.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith operator with the trailing True, the same criterion that option "SW" in
    ''' SetWhere_Style_TX produces.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith operator with the trailing True, matching option "EW".
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The Equals operator with the trailing True; plain SetWhere_Style_TX_Equals sends the same
    ''' criterion without it.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from QueryOption. ("slim", "SW") adds a Startswith criterion, ("slim",
    ''' "") adds a plain Equals criterion, and ("slim", "Q") adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Each branch makes exactly one AddCriteria call, so a valid value and a recognised
            ' code always add one criterion.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' The default branch: "E", "" and Nothing all land here.
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" selects the same call as SetWhere_Style_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Needs no value and always adds one IsNull criterion on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Style_TX Query Code *****

    '***** Begin Size_TX Query Code *****

    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        ' Size_TX is handled as free text even when it holds digits: "10" is compared as the
        ' string "10", with no IsNumeric check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Each call adds one Contains criterion, trailing True included. Nothing here clears or merges
    ''' earlier criteria on the same column.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The value is not trimmed before it is passed, so " 10" and "10" give different StartsWith
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True; rejected only when the value is Nothing or whitespace.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Size_TX_Equals plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes as in SetWhere_Name_TX. ("XL", "C") adds a Contains criterion; ("XL", "SW ")
    ''' with a trailing space matches none of the codes and adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the exact string "C" reaches the Contains branch.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", an empty option or Nothing gives the four-argument Equals call.
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" adds the Equals operator with the trailing True.
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unguarded IsNull on Size_TX; each call adds one more criterion.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Size_TX Query Code *****

    '***** Begin Ref_Unit_CD Query Code *****

    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        ' Although the column name ends in _CD, it is treated as a Decimal: IsNumeric must pass
        ' and zero is ignored.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' " 7 " becomes 7D and adds Ref_Unit_CD = 7; "0" adds nothing, and "7a" fails
            ' IsNumeric.
            m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, so "0" adds Ref_Unit_CD &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The string is passed unconverted, with the "Decimal" tag.
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull criterion for Ref_Unit_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Ref_Unit_CD Query Code *****

    '***** Begin Color_ID Query Code *****

    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        ' Standard numeric guard; each test runs only when the one before it passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "3" adds Color_ID = 3, and "3.0" adds the same Decimal value 3; "0" is treated as no
            ' filter.
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative values are allowed here, unlike in SetWhere_Color_ID_Equals.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' Sends the caller's string, with any spaces, as the comparison value.
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Color_ID with no precondition.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Color_ID Query Code *****

    '***** Begin Mfg_ID Query Code *****

    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        ' Mfg_ID uses the same Nothing, blank, IsNumeric and non-zero checks as the other numeric
        ' columns.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' CDec converts text that IsNumeric and CDbl have already accepted, so only values too
            ' large for Decimal can throw here. "25" adds Mfg_ID = 25.
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted and adds Mfg_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The value reaches AddCriteria as a string, not as the Decimal that Equals sends.
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull criterion for Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Mfg_ID Query Code *****

    '***** Begin Ref_Item_CD Query Code *****

    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        ' Ref_Item_CD is handled as text: "00123" is kept as that string, leading zeros included,
        ' with no numeric conversion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True; "12" would also match values that hold "12" anywhere, as
    ''' decided by the Contains operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True, the same as option "SW" below.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True, the same as option "EW".
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Ref_Item_CD_Equals except for the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption as the other text columns do. ("A1", "E") adds plain Equals,
    ''' ("A1", "ENC") adds Equals with the trailing True, and ("A1", "c") adds nothing, since only
    ''' the listed codes are tested.
    ''' </summary>
    Public Overloads Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Branches are tested in order; each one that matches makes a single AddCriteria call.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' Default path for "E", "" and Nothing.
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives the same criterion as SetWhere_Ref_Item_CD_EqualsNoCase.
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds IsNull on Ref_Item_CD every time it is called.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Ref_Item_CD Query Code *****

    '***** Begin Ref_Custom_ID Query Code *****

    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        ' Numeric guard. Whitespace around a number is fine, since IsNumeric(" 9 ") is True, but
        ' whitespace alone is stopped by the Trim test.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' " 9 " adds Ref_Custom_ID = 9; "0" is skipped by the non-zero test.
            m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Non-zero is not required here, so "0" and "-2" each add a GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The value is passed as the original string.
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' No input and no guard; adds an IsNull criterion on each call.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Ref_Custom_ID Query Code *****

    '***** Begin Image_Url_TX Query Code *****

    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        ' Image_Url_TX is compared as plain text. Nothing validates the shape of the value; only
        ' Nothing and whitespace-only input are refused.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True, for example with "thumb" as a fragment of the stored text.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True; the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True; ".png" would add one EndsWith criterion for that suffix.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The Equals operator plus the trailing True, like option "ENC".
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same QueryOption table as the other text columns. (".png", "EW") adds EndsWith, (".png", "")
    ''' adds plain Equals, and (".png", "END") adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" maps to the Contains operator with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing produce the four-argument Equals call.
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" produces Equals with the trailing True.
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds IsNull on Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Image_Url_TX Query Code *****

    '***** Begin Tax_YN Query Code *****

    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        ' Tax_YN gets the full text-column family. Nothing restricts the value to a fixed set, so
        ' any non-blank string is passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Tax_YN, with the trailing True like the other pattern operators.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The same Equals criterion as SetWhere_Tax_YN_Equals, with the trailing True added.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes map as in SetWhere_Name_TX. A lowercase value is passed as typed; only the
    ''' option code decides whether the trailing True is sent.
    ''' </summary>
    Public Overloads Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the exact string "C" takes this branch.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' The default branch for "E", an empty option or Nothing.
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds IsNull on Tax_YN with no condition.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Tax_YN Query Code *****

    '***** Begin Fract_YN Query Code *****

    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        ' Text guard: Nothing is tested before Trim, and whitespace-only input is skipped; the
        ' value itself is passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True, the same criterion option "SW" builds.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True, the same criterion option "EW" builds.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' ("Y", "E") adds plain Equals, ("Y", "ENC") adds Equals with the trailing True, and ("", "E")
    ''' adds nothing because the value check fails before the option is read.
    ''' </summary>
    Public Overloads Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first matching branch makes the only AddCriteria call.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing all produce the four-argument Equals call.
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" selects Equals with the trailing True.
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unguarded IsNull criterion for Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Fract_YN Query Code *****

    '***** Begin Prompt_For_Price_YN Query Code *****

    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        ' Prompt_For_Price_YN is treated as free text with the same guard as the other text
        ' columns.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True; each call adds its own criterion.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True; otherwise identical to SetWhere_Prompt_For_Price_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns. An unrecognised code adds nothing and raises no
    ''' error, so a mistyped code is silently ignored.
    ''' </summary>
    Public Overloads Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' Default branch: "E", empty or Nothing.
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds an IsNull criterion on Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Prompt_For_Price_YN Query Code *****

    '***** Begin POS_Discountable_YN Query Code *****

    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        ' POS_Discountable_YN uses the text guard; a Nothing value is caught before Trim is
        ' called.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryOption selects the operator. ("N", "SW") adds Startswith, ("N", "EW") adds EndsWith,
    ''' and any other code outside the five listed adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the exact code "C" reaches Contains.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing land on the plain Equals call.
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" matches SetWhere_POS_Discountable_YN_EqualsNoCase.
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' IsNull on POS_Discountable_YN, added on every call.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End POS_Discountable_YN Query Code *****

    '***** Begin Variable_Weight_YN Query Code *****

    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        ' Variable_Weight_YN follows the text-column pattern: the value is passed untrimmed once
        ' it is known to contain something other than whitespace.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same five option codes. The value check comes first, so (Nothing, "C") returns at once
    ''' without reading the option.
    ''' </summary>
    Public Overloads Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" sends Contains with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' The default path for "E", "" and Nothing.
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" sends Equals with the trailing True.
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds IsNull on Variable_Weight_YN without any condition.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Variable_Weight_YN Query Code *****

    '***** Begin Food_Stamps_YN Query Code *****

    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        ' Food_Stamps_YN is compared as text under the usual Nothing and whitespace guard.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch as in SetWhere_Name_TX: "C", "E" or empty, "SW", "EW", "ENC"; any other code adds
    ''' nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact match on "C" only.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unguarded; every call adds an IsNull criterion on Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Food_Stamps_YN Query Code *****

    '***** Begin Rain_Check_YN Query Code *****

    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
        ' Rain_Check_YN uses the text guard, so "  " is ignored and " Y" is passed with its
        ' leading space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses among the five operators by code; a valid value with code "EW" adds one EndsWith
    ''' criterion, and with code "W" it adds none.
    ''' </summary>
    Public Overloads Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the exact string "C" reaches this branch.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", an empty option or Nothing gives plain Equals.
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds IsNull on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Rain_Check_YN Query Code *****

    '***** Begin Creat_DT Query Code *****

    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate follows the current culture's date formats, so the same text can be accepted on
        ' one machine and rejected on another. Nothing and blank input are dropped before IsDate
        ' runs.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then
            ' CDate parses with the same culture rules IsDate used, so a value that passed the
            ' check converts without throwing. No TruncDate flag is set on this path, unlike
            ' SetWhere_Creat_DT_DateTrunc.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    'Overloaded function
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Sends TruncDateField = True, so Range(a, b) behaves exactly like Range(a, b, True).
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue alone decides whether anything happens. A Nothing or blank StartValue adds
    ''' nothing even when EndValue is a valid date, and a StartValue that is not a date also adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' With both ends valid, a Between criterion is built. With a valid start and an
            ' EndValue that is blank, Nothing or not a date, IsDate(EndValue) is False and the
            ' ElseIf below builds a single-date Equals instead.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim q As GalriVik.DataQueryCriteria
                ' The criterion is obtained from m_DataQuery.NewQueryCriteria and then filled in
                ' field by field; this path makes no AddCriteria call.
                q = m_DataQuery.NewQueryCriteria
                q.colname = "Creat_DT"
                ' Both ends are parsed with CDate after IsDate has accepted them, so neither
                ' conversion throws here.
                q.value = CDate(StartValue)
                ' The order of the ends is not checked, so a StartValue later than EndValue is
                ' stored exactly as given.
                q.Endvalue = CDate(EndValue)
                q.op = DataqueryOps.Between
                ' Copies the caller's flag; the two-argument overload always sends True.
                q.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' The single-date fallback builds the same fields as SetWhere_Creat_DT_DateTrunc,
                ' but TruncDate follows TruncDateField. So Range(x, Nothing) sets the same fields
                ' as DateTrunc(x) when the flag is True.
                Dim q As GalriVik.DataQueryCriteria
                q = m_DataQuery.NewQueryCriteria
                q.colname = "Creat_DT"
                q.value = CDate(StartValue)
                ' A start date with no usable end becomes an equality test on that one date rather
                ' than an open-ended range.
                q.op = DataqueryOps._Equals
                q.TruncDate = TruncDateField
                ' The DateTime tag is set on this single-date branch.
                q.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equivalent to the single-date branch of SetWhere_Creat_DT_Range with the flag forced to
    ''' True: it builds the criterion through NewQueryCriteria with TruncDate set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        'Validate value is a date
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then
            ' Reached only after the value passed the Nothing, blank and IsDate checks, so CDate
            ' below cannot fail.
            Dim q As GalriVik.DataQueryCriteria
            q = m_DataQuery.NewQueryCriteria
            q.colname = "Creat_DT"
            q.value = CDate(value)
            q.op = DataqueryOps._Equals
            ' Always True here; SetWhere_Creat_DT_Equals, by contrast, goes through AddCriteria
            ' with no TruncDate setting.
            q.TruncDate = True
            q.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than a string, so parsing and validation are the caller's job.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' There is no guard: passing Nothing from VB gives DateTime.MinValue, which still adds a
        ' GreaterThan criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Always adds IsNull on Creat_DT; the DateTime tag travels with an empty-string value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    '***** End Creat_DT Query Code *****

    '***** Begin Creat_BY Query Code *****

    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Creat_BY is text under the usual guard; an id such as "u01" is passed exactly as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns. ("u0", "SW") adds Startswith, ("u01", "") adds
    ''' plain Equals, and ("u01", "Z") adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give the four-argument Equals.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' IsNull on Creat_BY is added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Creat_BY Query Code *****

    '***** Begin Mod_DT Query Code *****

    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Same date check as SetWhere_Creat_DT_Equals: culture-dependent IsDate, with Nothing and
        ' blank input refused first.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then
            ' Goes through AddCriteria with no TruncDate setting, unlike
            ' SetWhere_Mod_DT_DateTrunc.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    'Overloaded function
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Fixes TruncDateField to True for callers that pass only the two ends.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Range for Mod_DT. A blank StartValue adds nothing, both ends valid
    ''' give Between, and a valid start alone gives a single-date Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) is False, so a missing EndValue drops to the ElseIf branch rather
            ' than throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim q As GalriVik.DataQueryCriteria
                ' Filled in through the object returned by NewQueryCriteria; no AddCriteria call
                ' follows on this path.
                q = m_DataQuery.NewQueryCriteria
                q.colname = "Mod_DT"
                q.value = CDate(StartValue)
                ' The two ends are stored as given; no check puts them in order.
                q.Endvalue = CDate(EndValue)
                q.op = DataqueryOps.Between
                ' Carries the caller's truncation flag, which is True through the two-argument
                ' overload.
                q.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' The start-only fallback: an Equals test on StartValue with the caller's
                ' truncation flag.
                Dim q As GalriVik.DataQueryCriteria
                q = m_DataQuery.NewQueryCriteria
                q.colname = "Mod_DT"
                q.value = CDate(StartValue)
                q.op = DataqueryOps._Equals
                q.TruncDate = TruncDateField
                ' The DateTime tag is set here, as in the matching Creat_DT branch.
                q.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the start-only branch of SetWhere_Mod_DT_Range, but TruncDate is always True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        'Validate value is a date
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then
            ' Runs only for a non-blank value that IsDate accepts, so the CDate below is
            ' guaranteed to succeed.
            Dim q As GalriVik.DataQueryCriteria
            q = m_DataQuery.NewQueryCriteria
            q.colname = "Mod_DT"
            q.value = CDate(value)
            q.op = DataqueryOps._Equals
            ' Forced to True no matter what any earlier call set.
            q.TruncDate = True
            q.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' A DateTime parameter, so no string parsing and no guard; a default DateTime still adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Unconditional IsNull on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    '***** End Mod_DT Query Code *****

    '***** Begin Mod_BY Query Code *****

    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Mod_BY is handled like Creat_BY: text compared as given after the Nothing and whitespace
        ' checks.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes "C", "E" or empty, "SW", "EW" and "ENC" select the operator; any other code
    ''' adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact match on "C".
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds IsNull on Mod_BY every time.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Mod_BY Query Code *****

    '***** Begin Activ_YN Query Code *****

    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Activ_YN is plain text under the standard guard; no set of allowed values is enforced.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The value is checked before the option, so (" ", "E") adds nothing while ("Y", "E") adds a
    ''' plain Equals criterion.
    ''' </summary>
    Public Overloads Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" reaches Contains with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' The default Equals path for "E", "" and Nothing.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" reaches Equals with the trailing True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' No guard; each call adds IsNull on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Activ_YN Query Code *****

    '***** Begin Deposit_Item_ID Query Code *****

    Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)
        ' Numeric guard in short-circuit order: Nothing, blank, IsNumeric, then non-zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "101" adds Deposit_Item_ID = 101 as a Decimal; "0" adds nothing, so an Equals filter
            ' cannot target id 0.
            m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative values are accepted here.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The original string is passed with the "Decimal" tag.
            m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds IsNull on Deposit_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Deposit_Item_ID Query Code *****

    '***** Begin Discontinued_YN Query Code *****

    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
        ' Discontinued_YN uses the text guard; the value is not trimmed before it is passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same five-code dispatch. A valid value with an unknown code such as "EQ" adds nothing and
    ''' raises no error.
    ''' </summary>
    Public Overloads Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the exact code "C".
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IsNull on Discontinued_YN.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Discontinued_YN Query Code *****

    '***** Begin Tax1_ID Query Code *****

    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
        ' The numeric guard for Tax1_ID; each test runs only if the one before it passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "2" adds Tax1_ID = 2, and "0" is skipped by the non-zero test.
            m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted and adds Tax1_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' Passed as the caller's string, not converted.
            m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds IsNull on Tax1_ID; this is the way to select rows where the column is empty.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Tax1_ID Query Code *****

    '***** Begin Tax2_ID Query Code *****

    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
        ' Same guard as Tax1_ID, applied to Tax2_ID.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' " 4 " becomes 4D; "0.0" is skipped because CDbl gives 0.
            m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero test, so "0" is a valid lower bound.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The raw string is passed with the "Decimal" tag.
            m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Tax2_ID unconditionally.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IsNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Tax2_ID Query Code *****

    '***** Begin Tax3_ID Query Code *****

    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
        ' Same guard again, for Tax3_ID.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "6" adds Tax3_ID = 6; "0" is ignored.
            m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and negative numbers.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The value is passed unconverted.
            m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Tax3_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IsNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Tax3_ID Query Code *****

    '***** Begin Part_ID Query Code *****

    Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
        ' Part_ID uses the numeric guard. "1e3" passes IsNumeric and becomes 1000 through CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' Zero is treated as no filter, so "0" adds nothing; any other number in Decimal range
            ' adds Part_ID = that value.
            m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here and adds Part_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' Passed as the original string.
            m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds IsNull on Part_ID.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IsNull()
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Part_ID Query Code *****

    '***** Begin VendorPartNo Query Code *****

    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        ' VendorPartNo is text, unlike the numeric Part_ID above: "0" is a valid value here and is
        ' passed as the string "0".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option table as the other text columns. ("AB-1", "C") adds Contains and ("AB-1", "E")
    ''' adds plain Equals.
    ''' </summary>
    Public Overloads Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" only, as an exact string.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give the four-argument Equals.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IsNull on VendorPartNo.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End VendorPartNo Query Code *****

    '***** Begin Vendor_ID Query Code *****

    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' Numeric guard for Vendor_ID.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "15" adds Vendor_ID = 15; "0" adds nothing. Input that fails any test leaves
            ' m_DataQuery unchanged.
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero test; "0" adds Vendor_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The string is passed as received.
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Vendor_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Vendor_ID Query Code *****

    '***** Begin Min_Qty_NR Query Code *****

    Public Sub SetWhere_Min_Qty_NR_Equals(ByVal value As String)
        ' Min_Qty_NR uses the numeric guard, so fractional text such as "2.5" is accepted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "2.5" adds Min_Qty_NR = 2.5. A quantity of exactly "0" is skipped, so an Equals
            ' filter cannot select rows whose minimum is 0; GreaterThan and IsNull are the other
            ' forms.
            m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted: "0" adds Min_Qty_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The original text, not the parsed number, goes to AddCriteria.
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds IsNull on Min_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Min_Qty_NR Query Code *****

    '***** Begin Order_Qty_NR Query Code *****

    Public Sub SetWhere_Order_Qty_NR_Equals(ByVal value As String)
        ' Same numeric guard for Order_Qty_NR.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "12" adds Order_Qty_NR = 12; "0" and "0.00" are skipped.
            m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negative numbers, so "-1" adds Order_Qty_NR &gt; -1.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' Passed unconverted with the "Decimal" tag.
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull on Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Order_Qty_NR Query Code *****

    '***** Begin Order_YN Query Code *****

    Public Sub SetWhere_Order_YN_Equals(ByVal value As String)
        ' Order_YN is text under the standard guard.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Order_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch by code. ("Y", "SW") adds Startswith; ("Y", Nothing) adds plain Equals, because
    ''' Nothing compares equal to "".
    ''' </summary>
    Public Overloads Sub SetWhere_Order_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact "C" only.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds IsNull on Order_YN every time.
    ''' </summary>
    Public Sub SetWhere_Order_YN_IsNull()
        m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Order_YN Query Code *****

    '***** Begin Order_Item_ID Query Code *****

    Public Sub SetWhere_Order_Item_ID_Equals(ByVal value As String)
        ' Numeric guard for Order_Item_ID.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "88" adds Order_Item_ID = 88; "0" adds nothing.
            m_DataQuery.AddCriteria("Order_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The value is passed as the caller's string.
            m_DataQuery.AddCriteria("Order_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds IsNull on Order_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Order_Item_ID Query Code *****

    '***** Begin Vendor_Name_TX Query Code *****

    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        ' Vendor_Name_TX uses the text guard; the value is passed with any spaces it contains.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True; "supply" would add one Contains criterion with that text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option table. ("supply", "C") adds Contains, ("supply", "EW") adds EndsWith, and any
    ''' other code adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact "C" only.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IsNull on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Vendor_Name_TX Query Code *****

    '***** Begin Custom_Name Query Code *****

    Public Sub SetWhere_Custom_Name_Equals(ByVal value As String)
        ' Custom_Name is text under the usual Nothing and whitespace guard.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Custom_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Custom_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Custom_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Custom_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same five-code dispatch; a blank value returns before the option is looked at.
    ''' </summary>
    Public Overloads Sub SetWhere_Custom_Name(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' The default Equals path.
                m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Custom_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds IsNull on Custom_Name on each call.
    ''' </summary>
    Public Sub SetWhere_Custom_Name_IsNull()
        m_DataQuery.AddCriteria("Custom_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Custom_Name Query Code *****

    '***** Begin Dept Query Code *****

    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        ' Dept is compared as text; a numeric-looking department such as "04" is kept as that
        ' string.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' ("04", "E") adds plain Equals on "04", and ("04", "ENC") adds the same criterion with the
    ''' trailing True.
    ''' </summary>
    Public Overloads Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact "C" only.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IsNull on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Dept Query Code *****

    '***** Begin Category_Name Query Code *****

    Public Sub SetWhere_Category_Name_Equals(ByVal value As String)
        ' Category_Name is the text counterpart of the numeric Category_ID filters, with the usual
        ' text guard.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Category_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Category_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Category_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Category_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option table; an unknown code leaves m_DataQuery unchanged.
    ''' </summary>
    Public Overloads Sub SetWhere_Category_Name(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Category_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds IsNull on Category_Name.
    ''' </summary>
    Public Sub SetWhere_Category_Name_IsNull()
        m_DataQuery.AddCriteria("Category_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Category_Name Query Code *****

    '***** Begin SubCategory_Name Query Code *****

    Public Sub SetWhere_SubCategory_Name_Equals(ByVal value As String)
        ' SubCategory_Name uses the text guard; note the column literal has no underscore between
        ' Sub and Category, unlike Sub_Category_ID.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Five codes select the operator; (Nothing, "C") and ("  ", "C") both add nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_SubCategory_Name(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact "C" only.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("SubCategory_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IsNull on SubCategory_Name.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_IsNull()
        m_DataQuery.AddCriteria("SubCategory_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End SubCategory_Name Query Code *****

    '***** Begin Item_Type_Name Query Code *****

    Public Sub SetWhere_Item_Type_Name_Equals(ByVal value As String)
        ' Item_Type_Name is text under the standard guard.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Item_Type_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Item_Type_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Item_Type_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Item_Type_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns; the first matching branch makes the only
    ''' AddCriteria call.
    ''' </summary>
    Public Overloads Sub SetWhere_Item_Type_Name(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Item_Type_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds IsNull on Item_Type_Name every time.
    ''' </summary>
    Public Sub SetWhere_Item_Type_Name_IsNull()
        m_DataQuery.AddCriteria("Item_Type_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Item_Type_Name Query Code *****

    '***** Begin Mfg_Name_TX Query Code *****

    Public Sub SetWhere_Mfg_Name_TX_Equals(ByVal value As String)
        ' Mfg_Name_TX is the text counterpart of Mfg_ID; any non-blank string is passed as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' ("works", "EW") adds EndsWith, ("works", "ENC") adds Equals with the trailing True, and
    ''' ("works", "SWX") adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_Mfg_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact "C" only.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IsNull on Mfg_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Mfg_Name_TX Query Code *****

    '***** Begin Color_Name_TX Query Code *****

    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
        ' Color_Name_TX is the text counterpart of Color_ID, with the usual text guard.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True; "red" adds one Contains criterion with that text.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same five-code table; the value is checked first, then the option.
    ''' </summary>
    Public Overloads Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds IsNull on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Color_Name_TX Query Code *****

    '***** Begin Unit_Name_TX Query Code *****

    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        ' Unit_Name_TX is text; the numeric Ref_Unit_CD filters above work on a separate column.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' ("each", "E") adds plain Equals on "each"; ("each", "") does the same, because an empty
    ''' option takes the Equals branch.
    ''' </summary>
    Public Overloads Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact "C" only.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IsNull on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End Unit_Name_TX Query Code *****

    '***** Begin ItemNum Query Code *****

    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        ' ItemNum is compared as text, so "0042" and "42" are different values here, unlike the
        ' numeric Item_ID filters.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith with the trailing True; "004" adds a prefix criterion with that exact text.
    ''' </summary>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option table; ("0042", "SW") adds Startswith, and ("0042", "S") adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with the trailing True.
            If QueryOption = "C" Then              'Contains
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then           'Equals
                ' "E", "" and Nothing give plain Equals.
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Starts With
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then             'Ends With
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Equals-No Case
                ' "ENC" gives Equals with the trailing True.
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds IsNull on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '***** End ItemNum Query Code *****

    '***** Begin Reg_Price_NR Query Code *****

    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        ' Price text is parsed with the current culture's separators by IsNumeric, CDbl and CDec
        ' alike, so the same input is read the same way by all three.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "12.50" adds Reg_Price_NR = 12.5 as a Decimal; "0.00" gives CDbl 0 and adds nothing,
            ' so an Equals filter cannot select a zero price.
            m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted here and adds Reg_Price_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The price string is passed as typed, not as the parsed Decimal.
            m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull on Reg_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Reg_Price_NR Query Code *****

    '***** Begin Amnt_NR Query Code *****

    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Numeric guard for Amnt_NR; only non-blank numeric text that is not zero gets through.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "3.75" adds Amnt_NR = 3.75; "0" and "-0" add nothing.
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero test: "0" and negative amounts such as "-1.5" both add a GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The original text goes to AddCriteria with the "Decimal" tag.
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds IsNull on Amnt_NR.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Amnt_NR Query Code *****

    '***** Begin Cat_Cost_NR Query Code *****

    Public Sub SetWhere_Cat_Cost_NR_Equals(ByVal value As String)
        ' Same numeric guard for Cat_Cost_NR, checked in short-circuit order so that CDbl never
        ' sees non-numeric text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' "8.2" adds Cat_Cost_NR = 8.2; "0.0" is skipped; a value too large for Decimal passes
            ' the checks but makes CDec throw OverflowException.
            m_DataQuery.AddCriteria("Cat_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negatives, so "0" adds Cat_Cost_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Cat_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso (IsNumeric(value)) Then
            ' The value is passed as the caller's string.
            m_DataQuery.AddCriteria("Cat_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Cat_Cost_NR on every call, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Cat_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cat_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '***** End Cat_Cost_NR Query Code *****

End Class
