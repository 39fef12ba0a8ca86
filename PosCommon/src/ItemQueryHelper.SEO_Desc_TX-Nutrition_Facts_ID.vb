' Builds up filter conditions for item queries by adding criteria to the shared m_DataQuery, one
' call per condition, for a fixed set of item columns. Text and Y/N columns get Equals, Contains,
' StartsWith, EndsWith and EqualsNoCase setters, plus a setter that picks one of these from a
' short QueryOption code. Numeric columns get Equals and GreaterThan setters that first check the
' input is numeric. Value setters do nothing when given Nothing or blank input, so callers can
' pass unfilled search fields straight through, while IsNull and IsNotNull setters always call
' AddCriteria.
Partial Public Class ItemQueryHelper
	Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Picks the match kind for SEO_Desc_TX from QueryOption: "C" is Contains, "E" or empty is
    ''' plain _Equals, "SW" is Startswith, "EW" is EndsWith, and "ENC" is _Equals with the trailing
    ''' True argument. Each branch exits right after its AddCriteria call, so at most one criterion
    ''' is added per call. For example, value "gift" with "SW" adds one Startswith criterion on
    ''' SEO_Desc_TX.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX(value As String, QueryOption As String)
        ' OrElse makes sure Trim is never called on Nothing. A value of "   " trims to empty and
        ' is skipped. A value that is not blank is passed on as given, so " gift " keeps its
        ' spaces.
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        ' The string is compared with = in Visual Basic, where a Nothing QueryOption counts as
        ' equal to String.Empty. So Nothing takes the same path as an empty code.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        ' An empty code lands here, so a caller that gives no option gets a plain _Equals with no
        ' trailing True argument.
        If (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Startswith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        ' Differs from the "E" branch only by the trailing True argument, which the Contains,
        ' Startswith and EndsWith branches also pass. Any code other than C, E, SW, EW or ENC,
        ' such as "X" or lower-case "c", falls through and the call adds nothing.
        If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            'ENC
            m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub	'SetWhere_SEO_Desc_TX

    ''' <summary>
    ''' Prepares an IN-list criterion (op InQuery) on SEO_Desc_TX from the given strings. An empty list
    ''' does nothing, and a Nothing list throws on values.Count.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_IN_List(values As List(Of String))
        ' Count is read before anything else, so an empty list leaves the query unchanged. The
        ' list elements are not trimmed, checked for blanks or de-duplicated here.
        If (values.Count > 0) Then
            ' The criteria object comes from DataQuery.NewQueryCriteria and is then filled in with
            ' the column, the InQuery op and the caller's list.
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "SEO_Desc_TX"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and always calls AddCriteria. String.Empty is passed in the value slot, and
    ''' the IsNull op carries the condition.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("SEO_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub 'SetWhere_SEO_Desc_TX_IsNull

    ''' <summary>
    ''' Works the same way as the IsNull setter on this column, with IsNotNull as the op.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("SEO_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_SEO_Desc_TX_IsNotNull

    ''' <summary>
    ''' Adds a plain _Equals on Web_Desc_TX with no trailing True argument. Compare the EqualsNoCase
    ''' setter, which sends the same op with True.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals)
    End Sub 'SetWhere_Web_Desc_TX_Equals

    ''' <summary>
    ''' Same blank guard as the other value setters. Contains is sent with the trailing True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Contains, True)
    End Sub 'SetWhere_Web_Desc_TX_Contains

    ''' <summary>
    ''' The value is passed untrimmed, so a leading space becomes part of the prefix being matched.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub 'SetWhere_Web_Desc_TX_StartsWith

    ''' <summary>
    ''' Mirrors the StartsWith setter with the EndsWith op. A blank or Nothing value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub 'SetWhere_Web_Desc_TX_EndsWith

    ''' <summary>
    ''' The only difference from SetWhere_Web_Desc_TX_Equals is the trailing True argument to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals, True)
    End Sub 'SetWhere_Web_Desc_TX_EqualsNoCase

    ''' <summary>
    ''' Same code-to-op table as the SEO_Desc_TX setter, applied to Web_Desc_TX. For example,
    ''' ("shirt", "C") reaches the first branch and adds one Contains criterion, while ("shirt",
    ''' "EW") passes the C and E tests and then adds EndsWith.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Startswith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        ' Reached for "ENC". Unrecognised codes end the method without adding a criterion.
        If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            'ENC
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub	'SetWhere_Web_Desc_TX

    ''' <summary>
    ''' An empty list returns without touching the query. A Nothing list throws on Count before
    ''' anything happens.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "Web_Desc_TX"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always calls AddCriteria with the IsNull op and String.Empty as the value, whatever state
    ''' the query is in.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Web_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub 'SetWhere_Web_Desc_TX_IsNull

    Public Sub SetWhere_Web_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Web_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Web_Desc_TX_IsNotNull

    ''' <summary>
    ''' The Y/N column is matched as a String. Any non-blank text is accepted, not just "Y" or "N",
    ''' so "Yes" is sent through unchanged.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps._Equals)
    End Sub 'SetWhere_Depreciation_Item_YN_Equals

    ''' <summary>
    ''' Contains on a Y/N column matches any stored value that holds the given text, with the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.Contains, True)
    End Sub 'SetWhere_Depreciation_Item_YN_Contains

    ''' <summary>
    ''' Startswith with the trailing True argument. Whitespace-only input is ignored by the guard.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub 'SetWhere_Depreciation_Item_YN_StartsWith

    ''' <summary>
    ''' EndsWith with the trailing True argument. The value reaches AddCriteria exactly as passed.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub 'SetWhere_Depreciation_Item_YN_EndsWith

    ''' <summary>
    ''' _Equals with the trailing True argument, the same call the "ENC" code makes in the
    ''' option-based setter below.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps._Equals, True)
    End Sub 'SetWhere_Depreciation_Item_YN_EqualsNoCase

    ''' <summary>
    ''' Code-driven setter for Depreciation_Item_YN. ("Y", "") and ("Y", Nothing) both take the "E"
    ''' path and add a plain _Equals.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.Startswith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            'ENC
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub	'SetWhere_Depreciation_Item_YN

    ''' <summary>
    ''' The strings in the list become StaticInValues as given. No per-element blank check is done,
    ''' unlike the single-value setters.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "Depreciation_Item_YN"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no argument. It adds the null test on Depreciation_Item_YN with the "String" type tag.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_IsNull()
        m_DataQuery.AddCriteria("Depreciation_Item_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub 'SetWhere_Depreciation_Item_YN_IsNull

    ''' <summary>
    ''' Needs no argument. It adds the not-null test with the same "String" type tag as the other
    ''' setters for this column.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_IsNotNull()
        m_DataQuery.AddCriteria("Depreciation_Item_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Depreciation_Item_YN_IsNotNull

    ''' <summary>
    ''' A numeric filter has three gates in order: blank input, non-numeric input, then zero. Only
    ''' input that passes all three adds an _Equals criterion. For example, "abc" stops at
    ''' IsNumeric, "0.00" stops at the zero test, and "12" is added as Decimal 12.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        ' The String value is converted to a number for this comparison, so "0", "0.0" and "-0"
        ' all count as zero and are skipped. IsNumeric above keeps this conversion from failing on
        ' text.
        If (value = 0) Then
            Exit Sub  ' no need to add 0
        End If
        ' Converts the value with CDec so a Decimal reaches AddCriteria under the "Decimal" tag.
        ' For example, "14.5" arrives as 14.5D.
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub 'SetWhere_Desc_Font_Size_NR_Equals

    ''' <summary>
    ''' Unlike the Equals setter, this has no zero check, so "0" adds a greater-than-zero criterion.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_GreaterThan(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        ' The value is passed as the original String with the "Decimal" tag, not converted with
        ' CDec as the Equals setter does.
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub 'SetWhere_Desc_Font_Size_NR_GreaterThan

    ''' <summary>
    ''' List entries are not passed through IsNumeric or CDec. The strings are handed over as they
    ''' are, even though the column's other setters use the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "Desc_Font_Size_NR"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Uses the "Decimal" tag to match the column's numeric setters. String.Empty still fills the
    ''' value slot.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_IsNull()
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub 'SetWhere_Desc_Font_Size_NR_IsNull

    ''' <summary>
    ''' Not-null counterpart of the IsNull setter above. It always calls AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_IsNotNull()
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Desc_Font_Size_NR_IsNotNull

    ''' <summary>
    ''' Same three gates as the Desc_Font_Size_NR Equals setter: blank, non-numeric, then zero. " 8
    ''' " passes the blank test because only the test trims, and CDec then receives the untrimmed
    ''' string.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        ' "0" or "0.000" ends the call here, so an Equals filter for zero cannot be built through
        ' this method.
        If (value = 0) Then
            Exit Sub  ' no need to add 0
        End If
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub 'SetWhere_Ingredient_Font_Size_NR_Equals

    ''' <summary>
    ''' GreaterThan keeps zero. "0" gives a criterion for values above zero, and the String is
    ''' passed without CDec.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_GreaterThan(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub 'SetWhere_Ingredient_Font_Size_NR_GreaterThan

    ''' <summary>
    ''' An empty list exits at once. Non-empty lists are taken as strings without numeric checks.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "Ingredient_Font_Size_NR"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the null test under the "Decimal" tag with no value input.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_IsNull()
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub 'SetWhere_Ingredient_Font_Size_NR_IsNull

    ''' <summary>
    ''' Adds the not-null test under the "Decimal" tag with no value input.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Ingredient_Font_Size_NR_IsNotNull

    ''' <summary>
    ''' The ID is compared as a Decimal after the blank, numeric and zero gates. An ID of "0" is
    ''' dropped, so it adds no filter.
    ''' </summary>
    Public Sub SetWhere_Web_Variant_Item_ID_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        If (value = 0) Then
            Exit Sub  ' no need to add 0
        End If
        ' CDec runs only after IsNumeric has passed. For example, "1024" becomes 1024D here.
        m_DataQuery.AddCriteria("Web_Variant_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub 'SetWhere_Web_Variant_Item_ID_Equals

    ''' <summary>
    ''' No zero gate here. "0" adds Web_Variant_Item_ID &gt; 0, which is a different result from
    ''' passing "0" to the Equals setter.
    ''' </summary>
    Public Sub SetWhere_Web_Variant_Item_ID_GreaterThan(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        m_DataQuery.AddCriteria("Web_Variant_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub 'SetWhere_Web_Variant_Item_ID_GreaterThan

    ''' <summary>
    ''' Fills the InQuery criteria with the caller's string list for Web_Variant_Item_ID. An empty
    ''' list skips everything.
    ''' </summary>
    Public Sub SetWhere_Web_Variant_Item_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "Web_Variant_Item_ID"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the null check on the ID column with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Web_Variant_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub 'SetWhere_Web_Variant_Item_ID_IsNull

    ''' <summary>
    ''' Adds the not-null check on the ID column. It takes no parameters.
    ''' </summary>
    Public Sub SetWhere_Web_Variant_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Web_Variant_Item_ID_IsNotNull

    ''' <summary>
    ''' Y/N flag matched as plain text with _Equals and no trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)
    End Sub 'SetWhere_Force_Shelf_Life_YN_Equals

    ''' <summary>
    ''' Contains with the trailing True argument on a flag column.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Contains, True)
    End Sub 'SetWhere_Force_Shelf_Life_YN_Contains

    ''' <summary>
    ''' Startswith with the trailing True argument. Blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub 'SetWhere_Force_Shelf_Life_YN_StartsWith

    ''' <summary>
    ''' EndsWith with the trailing True argument. Blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub 'SetWhere_Force_Shelf_Life_YN_EndsWith

    ''' <summary>
    ''' Same op as the Equals setter for this column, with True added.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
    End Sub 'SetWhere_Force_Shelf_Life_YN_EqualsNoCase

    ''' <summary>
    ''' Code-driven setter for Force_Shelf_Life_YN. ("N", "ENC") passes the C, E, SW and EW tests
    ''' without matching, then adds _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Startswith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            'ENC
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub	'SetWhere_Force_Shelf_Life_YN

    ''' <summary>
    ''' Empty input adds nothing. Values are used as given.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "Force_Shelf_Life_YN"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The null test adds a criterion with no input.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub 'SetWhere_Force_Shelf_Life_YN_IsNull

    ''' <summary>
    ''' The not-null test adds a criterion with no input.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Force_Shelf_Life_YN_IsNotNull

    ''' <summary>
    ''' Plain _Equals on Force_Product_Life_YN once the value is known to be non-blank.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)
    End Sub 'SetWhere_Force_Product_Life_YN_Equals

    ''' <summary>
    ''' Contains with the trailing True argument. The value is not trimmed first.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Contains, True)
    End Sub 'SetWhere_Force_Product_Life_YN_Contains

    ''' <summary>
    ''' Startswith with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub 'SetWhere_Force_Product_Life_YN_StartsWith

    ''' <summary>
    ''' EndsWith with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub 'SetWhere_Force_Product_Life_YN_EndsWith

    ''' <summary>
    ''' _Equals with the trailing True argument, matching the "ENC" path below.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)
    End Sub 'SetWhere_Force_Product_Life_YN_EqualsNoCase

    ''' <summary>
    ''' Same option table as the other string columns. An unrecognised QueryOption leaves the query
    ''' unchanged, with no error raised.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Startswith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            'ENC
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub	'SetWhere_Force_Product_Life_YN

    ''' <summary>
    ''' Only lists with at least one entry are handled. A Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "Force_Product_Life_YN"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Calls AddCriteria with the IsNull op.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub 'SetWhere_Force_Product_Life_YN_IsNull

    ''' <summary>
    ''' Calls AddCriteria with the IsNotNull op.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Force_Product_Life_YN_IsNotNull

    ''' <summary>
    ''' Numeric _Equals on the category ID after the blank, numeric and zero gates. "7" adds 7D, and
    ''' "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_Category_Code_ID_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        If (value = 0) Then
            Exit Sub  ' no need to add 0
        End If
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub 'SetWhere_Tax_Category_Code_ID_Equals

    ''' <summary>
    ''' Passes the String value under the "Decimal" tag with GreaterThan. Zero is allowed here.
    ''' </summary>
    Public Sub SetWhere_Tax_Category_Code_ID_GreaterThan(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub 'SetWhere_Tax_Category_Code_ID_GreaterThan

    ''' <summary>
    ''' The IN list is given the raw strings. No conversion to Decimal is done.
    ''' </summary>
    Public Sub SetWhere_Tax_Category_Code_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "Tax_Category_Code_ID"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the null check under the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Tax_Category_Code_ID_IsNull()
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub 'SetWhere_Tax_Category_Code_ID_IsNull

    ''' <summary>
    ''' Adds the not-null check under the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Tax_Category_Code_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Tax_Category_Code_ID_IsNotNull

    ''' <summary>
    ''' Plain _Equals on DeleteFromScale_YN. Input that is blank after trimming adds nothing.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals)
    End Sub 'SetWhere_DeleteFromScale_YN_Equals

    ''' <summary>
    ''' Contains with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.Contains, True)
    End Sub 'SetWhere_DeleteFromScale_YN_Contains

    ''' <summary>
    ''' Startswith with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub 'SetWhere_DeleteFromScale_YN_StartsWith

    ''' <summary>
    ''' EndsWith with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub 'SetWhere_DeleteFromScale_YN_EndsWith

    ''' <summary>
    ''' _Equals with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals, True)
    End Sub 'SetWhere_DeleteFromScale_YN_EqualsNoCase

    ''' <summary>
    ''' Option-driven setter for DeleteFromScale_YN. ("Y", "E") adds one plain _Equals and exits
    ''' before the later branches are tested.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.Startswith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            'ENC
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub	'SetWhere_DeleteFromScale_YN

    ''' <summary>
    ''' Skips empty lists. Otherwise it sets up an InQuery criteria object with the caller's
    ''' strings.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim query_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            query_criteria.colname = "DeleteFromScale_YN"
            query_criteria.op = DataqueryOps.InQuery
            query_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the null test, with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_IsNull()
        m_DataQuery.AddCriteria("DeleteFromScale_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub 'SetWhere_DeleteFromScale_YN_IsNull

    ''' <summary>
    ''' Always adds the not-null test, with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_IsNotNull()
        m_DataQuery.AddCriteria("DeleteFromScale_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub 'SetWhere_DeleteFromScale_YN_IsNotNull

    ''' <summary>
    ''' Same gate chain as the other numeric Equals setters. For example, "3.0" passes IsNumeric, is
    ''' not zero, and reaches AddCriteria as 3D.
    ''' </summary>
    Public Sub SetWhere_Nutrition_Facts_ID_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        If (value = 0) Then
            Exit Sub  ' no need to add 0
        End If
        m_DataQuery.AddCriteria("Nutrition_Facts_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub 'SetWhere_Nutrition_Facts_ID_Equals

    ''' <summary>
    ''' GreaterThan on Nutrition_Facts_ID. Non-numeric input is dropped, but zero is kept.
    ''' </summary>
    Public Sub SetWhere_Nutrition_Facts_ID_GreaterThan(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If
        If (Not IsNumeric(value)) Then
            Exit Sub 'not numeric.. so exit
        End If
        ' The value goes through as the String it arrived as, tagged "Decimal".
        m_DataQuery.AddCriteria("Nutrition_Facts_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub 'SetWhere_Nutrition_Facts_ID_GreaterThan

End Class
