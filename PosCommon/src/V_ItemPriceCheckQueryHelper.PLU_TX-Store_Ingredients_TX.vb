' Turns caller-supplied strings into filter criteria on the m_DataQuery inherited from the base
' query helper, with one public method per column and comparison. Text columns get equals,
' contains, starts-with, ends-with, an equals that passes an extra True argument, and a dispatcher
' that picks one of these from a short option code. Numeric columns get equals and greater-than,
' each guarded by IsNumeric. Each group can also have null and not-null tests and an IN-list
' method that configures a criteria object from DataQuery.NewQueryCriteria. Blank or non-numeric
' input adds nothing, so callers can pass raw form values straight to any setter without checking
' them first.
Partial Public Class V_ItemPriceCheckQueryHelper
    Inherits GalriVik.BaseQueryHelper


    '----------PLU_TX----------

    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
        ' An empty list leaves the query untouched. A list that is Nothing raises
        ' NullReferenceException here, because Count is read with no null check.
        If values.Count > 0 Then
            ' The criteria object comes from DataQuery.NewQueryCriteria and is then set up in
            ' place: the column name, the InQuery operator and the value list are assigned to it.
            ' No AddCriteria call follows in this method.
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "PLU_TX"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            ' The list goes to StaticInValues without any trimming, checking or conversion of its
            ' items. For example, a list holding "123" and "456" gives an InQuery criterion on
            ' PLU_TX with exactly those two strings.
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' A null test needs no input. String.Empty fills the value slot of AddCriteria and "String"
    ''' matches the column's text type, so only the IsNull operator decides the test.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
            m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of the PLU_TX null test, differing only in the operator passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNotNull()
            m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)
        ' The guard drops Nothing, empty and whitespace-only input, so a blank search box adds no
        ' criterion. Trim is used only for the test; the untrimmed value reaches AddCriteria, so "
        ' Y " is sent with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Plain exact match uses the four-argument AddCriteria call. Leaving out the trailing
            ' True is the only difference from SetWhere_Override_Desc_YN_EqualsNoCase.
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth argument to AddCriteria, unlike
    ''' plain Equals.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This uses the same column, value and _Equals operator as SetWhere_Override_Desc_YN_Equals;
    ''' only the trailing True argument differs.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' QueryOption picks the comparison: "C" gives Contains, "E" or an empty string gives plain
    ''' Equals, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the True
    ''' flag. A code not in this list adds nothing, even when value is filled in.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list pattern as for PLU_TX, here on Override_Desc_YN. The strings are stored as
    ''' given, with no blank-value filtering.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Override_Desc_YN"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Override_Desc_YN. The empty value and "String" tag only fill the AddCriteria
    ''' slots; the operator alone selects rows.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNull()
            m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_IsNotNull()
            m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Scale_Desc_TX group mirrors the Override_Desc_YN methods one for one: the same
    ''' blank-input guard, the same operators, and the True flag on every comparison except plain
    ''' Equals.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring search with the True flag. A value of "   " is rejected by the guard, not sent as
    ''' a search for spaces.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This differs from SetWhere_Scale_Desc_TX_Equals only by the trailing True passed to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Example: value "Lb" with "SW" adds a StartsWith criterion with the True flag. "Lb" with ""
    ''' adds a plain Equals criterion. "   " with any code adds nothing, because the guard runs
    ''' before QueryOption is read.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list for Scale_Desc_TX. A Nothing list fails at Count, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Scale_Desc_TX"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Scale_Desc_TX, built the same way as the other text-column null tests.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNull()
            m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()
            m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Numeric equals accepts input only when it is non-blank, passes IsNumeric and has a CDbl
    ''' value other than zero, so "0" and "0.00" add nothing. AndAlso short-circuits, so "abc" stops
    ''' at IsNumeric before CDbl could throw InvalidCastException.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns the text into a Decimal using the current culture's number format, so
            ' "1.25" is sent as the number 1.25 with the "Decimal" type tag rather than as text.
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than has no zero test, unlike Equals. "0" is accepted and adds a criterion for
    ''' values above zero, and negative input such as "-2" passes IsNumeric too.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text itself, not a CDec result, is passed with the "Decimal" type tag. Any
            ' conversion of a value like "2.5" happens beyond this call.
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' The IN-list on a numeric column still stores strings. Items such as "3" and "4.5" are
    ''' neither checked with IsNumeric nor converted before they are set as StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Wrapped_Tare_Wght_NR"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' A null test on a Decimal column still passes String.Empty as the value; only the "Decimal"
    ''' type tag differs from the text-column null tests.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null counterpart for Wrapped_Tare_Wght_NR, differing only in the operator.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Same rules as the wrapped tare equals: "abc" stops at IsNumeric, "0" stops at the zero test,
    ''' and "3" becomes Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted here because there is no zero check, so it adds a criterion for unwrapped
    ''' tare above zero.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Unwrapped tare IN-list: the items are strings set unchanged on the new criteria object.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Unwrapped_Tare_Wght_NR"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test for Unwrapped_Tare_Wght_NR using the "Decimal" type tag.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Ingredients_TX text group uses the same blank guard as the other text columns. Untrimmed
    ''' input is passed through unchanged once it passes the test.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Ingredients_TX with the True flag. For example, "salt" adds a criterion whether
    ''' or not surrounding text is present in the column.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True. Otherwise it is identical to SetWhere_Ingredients_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Example: value "milk" with "EW" adds EndsWith with True. "milk" with "ENC" adds Equals with
    ''' True. "milk" with "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ingredients_TX IN-list, configured on a fresh criteria object the same way as the other
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Ingredients_TX"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()
            m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ingredients_TX_IsNotNull()
            m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' An Ingredients_ID of "0" adds nothing because of the zero test, while "15" becomes Decimal
    ''' 15 through CDec.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the ID accepts "0", which selects every ID above zero. The value goes
    ''' through as text.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' ID values in the list stay strings and are not converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Ingredients_ID"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test for Ingredients_ID with the "Decimal" type tag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNull()
            m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNotNull()
            m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Shelf_Life_TX group follows the shared text pattern: blank input is ignored, and only
    ''' plain Equals leaves out the True flag.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith with True. The untrimmed value is what gets compared, so a leading space stays
    ''' part of the prefix.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' The Shelf_Life_TX dispatcher reads QueryOption only after the value passes the blank guard,
    ''' with the same code-to-operator mapping as the other text dispatchers.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shelf_Life_TX IN-list: an empty list is a no-op, and Nothing fails at Count.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Shelf_Life_TX"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Shelf_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNull()
            m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
            m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Product_Life_TX group repeats the text pattern, with plain Equals sent without the
    ''' trailing True.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This differs from SetWhere_Product_Life_TX_Equals only in passing True.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Example: "30" with "C" adds Contains with True. "30" with Nothing as the code is treated
    ''' like an empty code and adds plain Equals.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Product_Life_TX IN-list, using the same configuration steps as the other columns.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Product_Life_TX"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Product_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNull()
            m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNotNull()
            m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' A department number of "0" or "0.0" adds no criterion, and "12" is sent as Decimal 12. The
    ''' zero check uses CDbl while the value sent uses CDec.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Dept_Num_ID accepts zero and negative input and passes it as text.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Department IN-list items are strings and are not checked for numeric form.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Dept_Num_ID"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test for Dept_Num_ID with the "Decimal" type tag.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNull()
            m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Num_ID_IsNotNull()
            m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' A target margin of "-5" passes IsNumeric and is non-zero, so it is sent as Decimal -5. "0"
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Target_Margin_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Target_Margin_NR accepts "0", giving a criterion for margins above zero.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Margin IN-list: the strings are stored without IsNumeric or CDec.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            oCriteria.colname = "Target_Margin_NR"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test for Target_Margin_NR. String.Empty and "Decimal" fill the value and type slots.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNull()
            m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Target_Margin_NR_IsNotNull()
            m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Store_Ingredients_TX has equals, contains, starts-with, ends-with and the flagged equals.
    ''' Each one ignores Nothing, empty and whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Store_Ingredients_TX passes True, unlike plain Equals above.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith with True. A value of " a" passes the guard and is sent with its leading space.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same column and _Equals operator as SetWhere_Store_Ingredients_TX_Equals, with only the
    ''' trailing True added.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


End Class
