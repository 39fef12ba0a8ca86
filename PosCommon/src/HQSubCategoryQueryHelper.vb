''' <summary>
''' Builds search criteria for sub-category records by adding column tests to the inherited query
''' object. Each public method covers one column and one operator. A method either calls
''' m_DataQuery.AddCriteria or fills in the fields of a criteria object returned by
''' NewQueryCriteria. The IN_List methods reach that query through MyBase.DataQuery, and the rest
''' use m_DataQuery. Calls can be made in any order and any number of times, and each accepted call
''' adds one more criterion to that shared query. The two-argument Range overloads are the only
''' methods that call another method here. Guards on the text arguments decide whether anything is
''' added. Blank, non-numeric or non-date input, and zero for the numeric Equals methods, add
''' nothing, so an unfilled input leaves its column unfiltered.
''' </summary>
Public Class HQSubCategoryQueryHelper
    Inherits GalriVik.BaseQueryHelper



#Region "  where geneated functions  "


    ''' <summary>
    ''' Adds a Sub_Category_ID equality test only when the text is non-blank, numeric and not zero.
    ''' "12" becomes the Decimal 12 under the "Decimal" label, while "0", "0.00", "   ", Nothing or
    ''' "abc" add nothing. A zero therefore means no filter rather than a match on zero.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits, so Trim is never called on Nothing and CDbl never sees text that
        ' failed IsNumeric. The trimmed copy is only tested; the untrimmed string is what gets
        ' converted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec can fail where CDbl did not. A numeric string beyond the Decimal range, such as
            ' "1E30", passes IsNumeric and the zero test but raises OverflowException at this
            ' conversion.
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' This method has no zero test, so "0" adds a greater-than-0 criterion. Negative and
    ''' fractional text such as "-1" or "2.5" also passes IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The value reaches AddCriteria as the caller's original string, not a converted
            ' number; only the "Decimal" label tells the query its type.
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list raises NullReferenceException when Count is read, and an empty list adds
        ' nothing. A one-entry list still uses the InQuery operator rather than an equality test.
        If values.Count > 0 Then
            ' This path never calls AddCriteria. It takes a criteria object from NewQueryCriteria
            ' on the base DataQuery and sets that object's fields in place.
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Sub_Category_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            ' The entries are handed over as strings without the numeric or zero checks that the
            ' single-value Equals applies, so a "0" or a blank entry stays in the list.
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' A null test needs no operand, so String.Empty fills the value slot alongside the "Decimal"
    ''' label. Repeated calls add repeated criteria.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    ''' <summary>
    ''' Nothing prevents calling IsNull and IsNotNull on the same column. Both criteria would then
    ''' be added side by side.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Uses the same gate as the Sub_Category_ID equality filter. " 7 " passes the trimmed blank
    ''' test and IsNumeric, CDbl gives 7, and CDec converts the untrimmed text to 7.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' For Category_ID the threshold text passes through unconverted, so "3.0" reaches the query as
    ''' "3.0", not as the number 3.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        ' Builds the Category_ID membership test the same way as the Sub_Category_ID list: the
        ' caller's list becomes StaticInValues as it is.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Category_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test with an empty value and the "Decimal" label, and has no guard, so every
    ''' call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' The blank test runs on a trimmed copy, so "   " is skipped. "Bread " with a trailing space
    ''' passes and reaches the query with the space intact.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This call passes four arguments. The Contains, StartsWith, EndsWith and EqualsNoCase
            ' variants pass a fifth argument, True, and that argument is the only difference
            ' between EqualsNoCase and this method.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Shares the blank-only guard of the Name_TX equality filter. Any non-blank text, even a
    ''' single character, is accepted for a substring test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix test on Name_TX with the trailing True argument; the value is not trimmed
    ''' first, so leading spaces count as part of the prefix.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix test on Name_TX. Like the other string methods, it does no length or character
    ''' check on the value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the same _Equals operator as SetWhere_Name_TX_Equals, differing only by the True passed
    ''' as the last AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The blank check guards every option, so a blank value adds nothing whatever QueryOption
        ' says. The codes are then compared with the = operator, and only "C", "E", "SW", "EW",
        ' "ENC" or an empty string lead to a criterion. Any other text, including the long words
        ' "EQUALS" or "CONTAINS" listed in the summary, falls through every branch and adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty QueryOption lands in this branch because it is tested before the ENC
                ' branch. A QueryOption of Nothing lands here too, because VB's = compares Nothing
                ' as an empty string.
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC". An empty option was already taken by the E branch, so
                ' the String.Empty test in the ElseIf above never decides anything.
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a Name_TX membership test from the list. Entries are not trimmed or checked for
    ''' blanks, so "" or " " in the list are passed on with the rest.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Name_TX null test with an empty value under the "String" label. The method has no
    ''' parameters, so nothing can stop it from adding.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    ''' <summary>
    ''' Adds the inverse of the Name_TX null test. Combined with a string filter on the same column,
    ''' both criteria stay on the query.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Ref_Item_CD follows the Name_TX pattern: a blank-only guard and the raw text passed as
    ''' "String". Numeric-looking codes such as "00123" stay strings, with their leading zeros kept.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Ref_Item_CD with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix test on Ref_Item_CD; "AB" would be passed as typed, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Ref_Item_CD_Equals only by the final True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on QueryOption exactly as the Name_TX version does. "SW" picks startswith,
        ' "EW" picks endswith, and an unrecognised code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Reached for "E", an empty string or Nothing, which gives the four-argument
                ' equality call without the trailing True.
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only by "ENC", since the E branch catches the empty-string case first.
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a membership test on Ref_Item_CD using the same NewQueryCriteria path as the other list
    ''' filters, with no AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count; an empty list leaves Ref_Item_CD unfiltered.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Item_CD"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Ref_Item_CD with an empty value and the "String" label.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Ref_Custom_ID uses the numeric gate. "5" gives the Decimal 5, while "0", blank or
    ''' non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Only this equality path converts with CDec. The GreaterThan method below leaves the
            ' text unconverted.
            m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Ref_Custom_ID; "0" is allowed here although the equality method
    ''' rejects it.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        ' Fills the criteria fields for an InQuery on Ref_Custom_ID with the strings exactly as
        ' given, skipping the numeric checks.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Custom_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Ref_Custom_ID with the "Decimal" label and an empty value.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Fract_YN is handled as free text. Any non-blank string is accepted, not only one-letter
    ''' values, and "y" and "Y" are passed as typed.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Fract_YN, passing the trailing True argument like the other pattern
    ''' filters.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' For Fract_YN, the trailing True is the only difference from SetWhere_Fract_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        ' Uses the same code table as the Name_TX dispatcher: C, E or empty or Nothing, SW, EW,
        ' ENC. Any other code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty or Nothing option gives this four-argument equality call.
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a Fract_YN membership test. Passing a list of "Y" and "N" puts both entries into
    ''' StaticInValues as given.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Fract_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Fract_YN null test with an empty value.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Tax_YN has the same string guard: a non-blank value passes, and the untrimmed text goes to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the equality operator with the extra True argument; this is the only change from
    ''' SetWhere_Tax_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        ' Selects the Tax_YN operator by exact code. "c" in lower case, for example, matches no
        ' branch under the = comparison's default binary mode, so it adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Taken for "E", "" or Nothing, because this test precedes the ENC test.
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Tax_YN membership test through NewQueryCriteria; a Nothing list throws at the Count
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Tax_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Tax_YN null test with an empty value.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Prompt_For_Price_YN equality accepts any non-blank text. A value of " " is rejected because
    ''' the blank test trims, but " Y" is kept with its leading space.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the Prompt_For_Price_YN equality filter only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on the same codes as the other string columns, with the blank-value guard
        ' checked before the code.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch; the E branch already takes empty and Nothing.
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a membership test for Prompt_For_Price_YN, taking the list's entries unchanged.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Prompt_For_Price_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Prompt_For_Price_YN null test.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' POS_Discountable_YN equality needs only a non-blank value; there is no check against an
    ''' allowed set of values.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Gives the equality operator plus the trailing True, unlike the plain POS_Discountable_YN
    ''' equality filter.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Code dispatch for POS_Discountable_YN works like the Name_TX version: an unrecognised
        ' code or a blank value adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a POS_Discountable_YN membership test through the NewQueryCriteria path.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "POS_Discountable_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a POS_Discountable_YN null test with an empty value.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Variable_Weight_YN equality passes the raw text after a trimmed blank test.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is the only difference from the Variable_Weight_YN equality filter.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on QueryOption for Variable_Weight_YN; "E", "" and Nothing share the
        ' four-argument equality call.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Variable_Weight_YN membership test; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Variable_Weight_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Variable_Weight_YN null test.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Food_Stamps_YN equality accepts any non-blank text, passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Gives the equality operator with the trailing True for Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        ' Code dispatch for Food_Stamps_YN follows the shared table; "EQUALS" spelled out matches
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Food_Stamps_YN membership test from the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Food_Stamps_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Food_Stamps_YN null test.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Rain_Check_YN equality accepts any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is the only difference from the Rain_Check_YN equality filter.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on QueryOption for Rain_Check_YN. "SW" and "EW" pick the prefix and suffix
        ' operators, both called with True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Rain_Check_YN membership test; a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Rain_Check_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Rain_Check_YN null test.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Rain_Check_YN_IsNotNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Adds a Creat_DT equality test only when IsDate accepts the text. CDate then parses it under
    ''' the current culture, so the same string can be read differently on machines with different
    ''' regional settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' The parsed Date, not the text, is passed under the "DateTime" label. Any time of day
            ' in the text is kept, and no truncation flag is set here.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField True, so by default the range
    ''' compares whole days.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or Nothing StartValue ends the method with nothing added, even if EndValue holds
        ' a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate returns False for Nothing or blank text, so an EndValue of Nothing drops to
            ' the single-date branch rather than throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' When both bounds parse, a between criterion is filled in place. The bounds are
                ' passed in the order given, and nothing checks that the start is not after the
                ' end.
                Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = GalriVik.DataqueryOps.between
                ' The caller's flag decides whether the date fields are truncated: the
                ' two-argument overload passes True, and the three-argument overload passes the
                ' caller's value.
                criteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' With only StartValue parseable, the range collapses to an equality test on that
                ' date. A valid start with an unparseable end such as "soon" therefore matches the
                ' start date alone.
                Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.op = GalriVik.DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' This branch sets DataType to "DateTime" explicitly on the criteria object, as
                ' the DateTrunc method does.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an equality criterion on Creat_DT with TruncDate always True, for matching by date
    ''' alone. Invalid or blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "Creat_DT"
            criteria.value = CDate(value)
            criteria.op = GalriVik.DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, so no parsing or validation happens and every call adds a criterion. The
    ''' uninitialised Date value is also accepted.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.greaterthan)
    End Sub
    ''' <summary>
    ''' Adds a strict less-than test on Creat_DT from a Date, again without truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.lessthan)
    End Sub
    ''' <summary>
    ''' Adds a Creat_DT null test under the "DateTime" label with an empty value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Creat_BY equality accepts any non-blank text and passes it untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is the only difference from the Creat_BY equality filter.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on QueryOption for Creat_BY with the shared code table; a blank value is
        ' rejected before the code is read.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Taken for "E", an empty string or Nothing.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Creat_BY membership test from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_BY"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Creat_BY null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Mod_DT equality mirrors Creat_DT: IsDate gates the value and CDate parses it under the
    ''' current culture.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True, the same default as the Creat_DT range.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank StartValue adds nothing; EndValue alone can never create a criterion.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds must parse for a between test on Mod_DT; otherwise the start date alone
            ' becomes an equality test.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = GalriVik.DataqueryOps.between
                criteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' This branch is reached when EndValue is blank, Nothing or not a date.
                Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.op = GalriVik.DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Mod_DT equality test with forced truncation and the "DateTime" type set on the
    ''' criteria object.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "Mod_DT"
            criteria.value = CDate(value)
            criteria.op = GalriVik.DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Adds a Mod_DT greater-than test with no validation, since the argument is already a Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.greaterthan)
    End Sub
    ''' <summary>
    ''' Adds a Mod_DT less-than test from a Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.lessthan)
    End Sub
    ''' <summary>
    ''' Adds a Mod_DT null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Mod_BY equality accepts any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is the only difference from the Mod_BY equality filter.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on QueryOption for Mod_BY; an unknown code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Mod_BY membership test through NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_BY"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Mod_BY null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Activ_YN equality accepts any non-blank text, such as "Y", passed as typed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is the only difference from the Activ_YN equality filter.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary> QueryOptions include
    ''' EQUALS or E, EqualsNoCase or ENC, STARTSWITH or SW, ENDSWITH or EW, CONTAINS or C
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on QueryOption for Activ_YN with the same code table and the same
        ' E-before-ENC order.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an Activ_YN membership test; passing both "Y" and "N" in one list puts both values in a
    ''' single InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Activ_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds an Activ_YN null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Default_Tax_ID1 uses the numeric equality gate. "3" becomes 3, and "0" is skipped rather
    ''' than matched.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Default_Tax_ID1", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Default_Tax_ID1 with the unconverted text; "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Default_Tax_ID1", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_Default_Tax_ID1_IN_List(ByVal values As List(Of String))
        ' Adds a membership test on Default_Tax_ID1, taking the list's strings without numeric
        ' checks.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Default_Tax_ID1"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Default_Tax_ID1 null test under the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID1", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Default_Tax_ID1_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID1", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Default_Tax_ID2 follows the ID1 rules: numeric, non-zero text is converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Default_Tax_ID2", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Default_Tax_ID2, passing the raw numeric text.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Default_Tax_ID2", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_Default_Tax_ID2_IN_List(ByVal values As List(Of String))
        ' Adds a Default_Tax_ID2 membership test from the list as given.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Default_Tax_ID2"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Default_Tax_ID2 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID2", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Default_Tax_ID2_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID2", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Default_Tax_ID3 equality rejects zero, blank and non-numeric text.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Default_Tax_ID3", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Default_Tax_ID3 with no zero check.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Default_Tax_ID3", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_Default_Tax_ID3_IN_List(ByVal values As List(Of String))
        ' Adds a Default_Tax_ID3 membership test; an empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Default_Tax_ID3"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Default_Tax_ID3 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID3", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Default_Tax_ID3_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID3", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Default_Tax_ID4 equality converts with CDec after the zero test, so "-2" passes and becomes
    ''' -2.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Default_Tax_ID4", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Default_Tax_ID4 using the raw text.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Default_Tax_ID4", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_Default_Tax_ID4_IN_List(ByVal values As List(Of String))
        ' Adds a Default_Tax_ID4 membership test.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Default_Tax_ID4"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Default_Tax_ID4 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID4", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Default_Tax_ID4_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID4", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Default_Tax_ID5 equality has the same gate; "0.5" is non-zero and becomes the Decimal 0.5.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Default_Tax_ID5", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Default_Tax_ID5.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Default_Tax_ID5", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_Default_Tax_ID5_IN_List(ByVal values As List(Of String))
        ' Adds a Default_Tax_ID5 membership test.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Default_Tax_ID5"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Default_Tax_ID5 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID5", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Default_Tax_ID5_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID5", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Default_Tax_ID6 equality follows the same gate as the other tax IDs.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Default_Tax_ID6", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Default_Tax_ID6 with the unconverted text.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Default_Tax_ID6", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_Default_Tax_ID6_IN_List(ByVal values As List(Of String))
        ' Adds a Default_Tax_ID6 membership test.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Default_Tax_ID6"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a Default_Tax_ID6 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_IsNull()
        m_DataQuery.AddCriteria("Default_Tax_ID6", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Default_Tax_ID6_IsNotNull()
        m_DataQuery.AddCriteria("Default_Tax_ID6", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' StoreLiveCloud_Sub_Category_ID equality uses the numeric gate; zero is treated as no filter.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_Equals(ByVal value As String)
        ' The same Decimal overflow as Sub_Category_ID applies: out-of-range numeric text throws
        ' at CDec on the next line.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("StoreLiveCloud_Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on StoreLiveCloud_Sub_Category_ID with the original string.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("StoreLiveCloud_Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
        End If
    End Sub
    'this will set to list
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        ' Adds a StoreLiveCloud_Sub_Category_ID membership test; a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "StoreLiveCloud_Sub_Category_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a StoreLiveCloud_Sub_Category_ID null test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_StoreLiveCloud_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' StoreLiveCloud_LastLocalUpdate_DT equality parses the text with CDate only after IsDate
    ''' accepts it.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True, matching the default of the other date ranges.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or Nothing StartValue means no criterion, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' With two valid dates, a between criterion on this column is filled in place, with
            ' the bounds kept in the order given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = GalriVik.DataqueryOps.between
                criteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' With only a valid start, an equality test on that date is added instead,
                ' carrying the caller's truncation flag.
                Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                criteria.value = CDate(StartValue)
                criteria.op = GalriVik.DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality test on StoreLiveCloud_LastLocalUpdate_DT with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
            criteria.value = CDate(value)
            criteria.op = GalriVik.DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on StoreLiveCloud_LastLocalUpdate_DT from a Date, with no
    ''' validation and no truncation.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.greaterthan)
    End Sub
    ''' <summary>
    ''' Adds a less-than test on StoreLiveCloud_LastLocalUpdate_DT from a Date.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.lessthan)
    End Sub
    ''' <summary>
    ''' Adds a StoreLiveCloud_LastLocalUpdate_DT null test under the "DateTime" label.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnull)
    End Sub
    ''' <summary>
    ''' Adds the matching not-null test; nothing stops it being added alongside the null test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnotnull)
    End Sub

#End Region


End Class
