' Builds item-query filters: each public method turns one column test into a criterion and hands
' it to the shared m_DataQuery through AddCriteria, or, for list tests, fills in a criterion
' obtained from DataQuery.NewQueryCriteria. Value-based string methods skip null, empty or
' whitespace-only input without error, and numeric Equals methods also skip non-numeric input and
' zero, so callers can pass raw form fields straight through. Null tests have no guard and always
' add a criterion. The dispatcher methods map a short option code such as "C", "SW" or "ENC" to
' the same operators the dedicated methods use, so both routes produce identical criteria.
Partial Public Class HQItemQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "---------------- Serialize_YN ----------------"


    ''' <summary>
    ''' No guard here: every call adds an IsNull test on Serialize_YN, with String.Empty filling the
    ''' value slot because the caller supplies no operand, so calling it twice sends two identical
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_IsNull()

        Me.m_DataQuery.AddCriteria("Serialize_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Counterpart of the IsNull test, with the same empty placeholder value and type "String",
    ''' reaching AddCriteria on every call.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_IsNotNull()

        Me.m_DataQuery.AddCriteria("Serialize_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub




#End Region

#Region "---------------- Website_Title_TX ----------------"


    ''' <summary>
    ''' Exact-match filter that adds nothing for Nothing, "" or whitespace-only input such as "   ",
    ''' while a value with spaces such as " Mug " is passed on untrimmed, spaces included.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_Equals(ByVal value As String)

        ' AndAlso checks Nothing first, so Trim is never called on a null reference; the trimmed
        ' copy is only tested and then discarded.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Same guard as the Equals method; besides the Contains operator, it differs by passing the
    ''' trailing True argument, which plain Equals omits.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Website_Title_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Website_Title_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the Equals method above; the only difference in the call
    ''' is the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Maps a code to an operator: "C" gives Contains, "E" or empty gives _Equals without the flag,
    ''' "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives _Equals with True; any other
    ''' code, such as "X", adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Passing Nothing throws NullReferenceException at Count, while an empty list adds no
    ''' criterion. Unlike the other methods this one does not call AddCriteria; it takes a criterion
    ''' from DataQuery.NewQueryCriteria and fills in its column, operator and values.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "Website_Title_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The caller's List object is assigned as is, with no trimming or filtering of its
            ' entries, so blank strings in it are kept.
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Unconditional null test on Website_Title_TX with an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_IsNull()

        Me.m_DataQuery.AddCriteria("Website_Title_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Unconditional not-null test; each call adds one more criterion.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_IsNotNull()

        Me.m_DataQuery.AddCriteria("Website_Title_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region


#Region "---------------- Website_Handle_TX ----------------"


    ''' <summary>
    ''' Same guard and call shape as the title filters, aimed at Website_Handle_TX; skipped input
    ''' leaves the query unchanged instead of matching empty handles.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains with the trailing True argument; a whitespace-only value is skipped rather than
    ''' searched for.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Website_Handle_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Website_Handle_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Shares the _Equals operator with the Equals method; only the trailing True argument
    ''' separates the two.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Example trace: value "abc" with code "SW" passes the guard, misses "C" and "E", and adds
    ''' StartsWith with True; the same value with code "" adds plain _Equals.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Nothing throws at Count; an empty list is skipped, and a non-empty list becomes an InQuery
    ''' criterion on Website_Handle_TX.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "Website_Handle_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test with no guard, always added.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_IsNull()

        Me.m_DataQuery.AddCriteria("Website_Handle_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Website_Handle_TX_IsNotNull()

        Me.m_DataQuery.AddCriteria("Website_Handle_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "---------------- Shipping_Weight_NR ----------------"


    ''' <summary>
    ''' For value "12.5" the guard passes and CDec yields 12.5, added as a Decimal equality; "abc"
    ''' fails IsNumeric and "0" or "0.00" fails the zero test, so none of these adds a criterion and
    ''' zero weights can't be matched this way.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_Equals(ByVal value As String)

        ' IsNumeric runs before CDbl, so CDbl only sees strings it can convert; AndAlso stops at
        ' the first failing test.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Shipping_Weight_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Unlike Equals there is no zero test here, so "0" adds a greater-than-zero criterion, and the
    ''' raw string rather than a converted number is passed with type "Decimal".
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Shipping_Weight_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub


    ''' <summary>
    ''' The list entries are strings and are not checked with IsNumeric or converted before being
    ''' assigned as the InQuery values.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "Shipping_Weight_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test typed "Decimal" with an empty placeholder value; no guard.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IsNull()

        Me.m_DataQuery.AddCriteria("Shipping_Weight_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub


    ''' <summary>
    ''' Not-null test for the weight column, added on every call.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IsNotNull()

        Me.m_DataQuery.AddCriteria("Shipping_Weight_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region


#Region "---------------- Ship_Length_NR ----------------"


    ''' <summary>
    ''' A value such as "1E+30" passes IsNumeric and CDbl but exceeds Decimal's range, so CDec
    ''' throws OverflowException instead of skipping; "7" becomes a Decimal equality on
    ''' Ship_Length_NR.
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ship_Length_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' No zero test: "0" adds Ship_Length_NR greater than "0", and negative strings like "-3" pass
    ''' too.
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ship_Length_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub


    ''' <summary>
    ''' Nothing throws at Count; entries go in as strings without numeric checks.
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "Ship_Length_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Unconditional null test typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_IsNull()

        Me.m_DataQuery.AddCriteria("Ship_Length_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub


    Public Sub SetWhere_Ship_Length_NR_IsNotNull()

        Me.m_DataQuery.AddCriteria("Ship_Length_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "---------------- Ship_Height_NR ----------------"


    ''' <summary>
    ''' Same numeric guard as the other dimension filters: zero and non-numeric input are skipped,
    ''' and anything else is converted with CDec before being added to Ship_Height_NR.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ship_Height_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' The string value is passed unconverted with type "Decimal"; only IsNumeric screens it.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ship_Height_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub


    ''' <summary>
    ''' Empty lists add nothing; non-empty lists become an InQuery criterion on Ship_Height_NR.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "Ship_Height_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Always adds the null test; no input to validate.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_IsNull()

        Me.m_DataQuery.AddCriteria("Ship_Height_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub


    Public Sub SetWhere_Ship_Height_NR_IsNotNull()

        Me.m_DataQuery.AddCriteria("Ship_Height_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "---------------- Ship_Width_NR ----------------"


    ''' <summary>
    ''' "2.0" gives a Decimal equality of 2.0, while "0" is skipped because CDbl yields 0.
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ship_Width_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Accepts zero and negatives, since only IsNumeric guards it.
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ship_Width_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub


    ''' <summary>
    ''' The list is assigned without conversion, so its entries reach the criterion exactly as the
    ''' caller wrote them.
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "Ship_Width_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test with no guard, typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_IsNull()

        Me.m_DataQuery.AddCriteria("Ship_Width_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub


    Public Sub SetWhere_Ship_Width_NR_IsNotNull()

        Me.m_DataQuery.AddCriteria("Ship_Width_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "---------------- SEO_Desc_TX ----------------"


    ''' <summary>
    ''' Exact-match filter on SEO_Desc_TX; blank or whitespace-only values are skipped and other
    ''' values keep their original spacing.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on SEO_Desc_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_SEO_Desc_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_SEO_Desc_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Same _Equals operator as Equals, with the trailing True argument added.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' With code "E" or an empty code the plain _Equals is used; "ENC" is the only way to reach the
    ''' flagged _Equals, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Throws on a Nothing list; skips an empty one.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "SEO_Desc_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Unconditional null test on SEO_Desc_TX.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_IsNull()

        Me.m_DataQuery.AddCriteria("SEO_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_SEO_Desc_TX_IsNotNull()

        Me.m_DataQuery.AddCriteria("SEO_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region


#Region "---------------- SEO_Title_TX ----------------"


    ''' <summary>
    ''' Skips Nothing and whitespace-only values so an empty search box adds no filter on
    ''' SEO_Title_TX.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains match, passing True as the trailing argument just as StartsWith and EndsWith do.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_SEO_Title_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_SEO_Title_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' The call is identical to Equals apart from the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Example: code "EW" with value "Sale" adds EndsWith with True; code "ew" matches none of the
    ''' listed codes and adds nothing.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Non-empty lists build an InQuery criterion on SEO_Title_TX from NewQueryCriteria; Nothing
    ''' throws at Count.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "SEO_Title_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test with String.Empty as the placeholder value.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_IsNull()

        Me.m_DataQuery.AddCriteria("SEO_Title_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_SEO_Title_TX_IsNotNull()

        Me.m_DataQuery.AddCriteria("SEO_Title_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region


#Region "---------------- Web_Desc_TX ----------------"


    ''' <summary>
    ''' Equality filter on Web_Desc_TX, guarded like the other string columns.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains filter; the value is not trimmed before being passed on.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Web_Desc_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Web_Desc_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Differs from Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers; a Nothing code behaves like "E" because of VB
    ''' string equality.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Empty list skipped, Nothing list throws, entries assigned unchanged.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "Web_Desc_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Adds the null test every time it is called.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_IsNull()

        Me.m_DataQuery.AddCriteria("Web_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Web_Desc_TX_IsNotNull()

        Me.m_DataQuery.AddCriteria("Web_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region


#Region "---------------- Depreciation_Item_YN ----------------"


    ''' <summary>
    ''' Although the column holds a flag, it is filtered as a string, so a value like "Y" is
    ''' compared as text with no check against allowed values.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on a flag column uses the same guard and trailing True argument as the text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Depreciation_Item_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Depreciation_Item_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Same _Equals operator as the Equals method, plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Example: value "N" with code "C" adds Contains with True; value "   " with any code adds
    ''' nothing because the guard runs before the code is examined.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Nothing throws at Count; a list such as {"Y", "N"} becomes an InQuery criterion on
    ''' Depreciation_Item_YN.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            qc.colname = "Depreciation_Item_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Unconditional null test on the flag column with an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_IsNull()

        Me.m_DataQuery.AddCriteria("Depreciation_Item_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

#End Region


End Class
