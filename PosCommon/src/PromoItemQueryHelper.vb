' Builds the WHERE conditions of a query over promotion item rows by adding criteria, one per
' call, to the query object inherited from BaseQueryHelper. Callers choose a column and an
' operator by calling a SetWhere method. Most methods first check their input, so Nothing, blank,
' non-numeric or non-date input is dropped instead of raising an error. Simple tests go through
' AddCriteria, which takes the column name, value, type label and operator. List, range,
' date-truncating and grouped tests get a criterion object from NewQueryCriteria and set its
' fields in place. Criteria build up in call order, and that order matters for the parenthesised
' pair made by SetWhere_End_DT_IsNullOrGreaterThan.
Imports GalriVik
''' <summary>
''' Holds no state of its own. Every method writes into the query reached through m_DataQuery or
''' MyBase.DataQuery, both of which come from BaseQueryHelper.
''' </summary>
Public Class PromoItemQueryHelper : Inherits BaseQueryHelper

        ''' <summary>
        ''' Does no work of its own; any setup of the query object happens in BaseQueryHelper.
        ''' </summary>
        Public Sub New()

        End Sub
        ''' <summary>
        ''' Adds the grouped test (End_DT IS NULL OR End_DT &gt;= EndDate), so rows without an end
        ''' date pass along with rows that end on or after EndDate. Despite the name, the second
        ''' test includes equality. The two criteria are created one after the other and must stay
        ''' that way, because any criterion added between them would fall inside the parentheses.
        ''' </summary>
        Public Sub SetWhere_End_DT_IsNullOrGreaterThan(ByVal EndDate As Date)
            ' NewQueryCriteria returns the criterion object, and its fields are set here in place.
            ' No AddCriteria call follows, so these settings reach the query only through the
            ' object NewQueryCriteria handed back.
            Dim Q As DataQueryCriteria
            ' First half of the pair. It opens the parenthesis and carries the Or that joins it to
            ' the next criterion. No value is set because a null test has nothing to compare
            ' against.
            Q = MyBase.DataQuery.NewQueryCriteria
            With Q
                .colname = "End_DT"
                .op = DataqueryOps.IsNull
                .StartParen = True
                .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            End With

            ' Second half of the pair; it closes the parenthesis. Example: if EndDate is the
            ' current day, a row whose End_DT is that same day matches through
            ' GreaterThanOrEqualTo, and a row with an empty End_DT matches through the first half.
            Q = MyBase.DataQuery.NewQueryCriteria
            With Q
                .colname = "End_DT"
                .op = DataqueryOps.GreaterThanOrEqualTo
                .value = EndDate
                .EndParen = True
            End With
        End Sub

#Region "Implementation of field where methods"


        ''' <summary>
        ''' Adds Item_ID = value for a numeric string that is not zero. Nothing, whitespace-only,
        ''' non-numeric and zero-valued input ("0", "0.00") add nothing, so this method cannot
        ''' filter on a zero id. The value is converted with CDec before it is passed on.
        ''' </summary>
        Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
            If value IsNot Nothing Then
                ' The AndAlso checks short-circuit from left to right. The Trim test rejects
                ' whitespace-only text, IsNumeric must pass before CDbl runs, and the CDbl test
                ' drops zero. Example: "12" adds Item_ID = 12D, "abc" fails IsNumeric, and "0.0"
                ' fails the zero test. A numeric string beyond the Decimal range passes all three
                ' checks but makes CDec throw OverflowException.
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Unlike Equals, this accepts zero: "0" adds Item_ID &gt; 0. It also passes the original
        ''' string with the "Decimal" type label instead of a converted number. Nothing, blank or
        ''' non-numeric input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Creates an InQuery criterion over the given strings. The entries are not checked for
        ''' being numeric, although the column is labelled Decimal elsewhere. values must not be
        ''' Nothing, because Count is read before anything else; an empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Item_ID"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Item_ID IS NULL on every call. String.Empty fills the value slot because a null
        ''' test compares against nothing.
        ''' </summary>
        Public Sub SetWhere_Item_ID_IsNull()
            m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Counterpart of the null test. Each call passes a new IS NOT NULL criterion to
        ''' AddCriteria without looking at what is already in the query.
        ''' </summary>
        Public Sub SetWhere_Item_ID_IsNotNull()
            m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_ID = CDec(value) after the same checks as the other numeric Equals methods. A
        ''' negative string such as "-3" is not zero, so it passes and is matched as given.
        ''' </summary>
        Public Sub SetWhere_Promo_ID_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Promo_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds Promo_ID &gt; value. Zero and negative numbers are accepted, and the text goes
        ''' through unconverted, so "-1" arrives as the string "-1".
        ''' </summary>
        Public Sub SetWhere_Promo_ID_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Creates an InQuery test on Promo_ID from string entries; nothing checks whether they are
        ''' numeric. A Nothing list fails on Count, and an empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_Promo_ID_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Promo_ID"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Promo_ID IS NULL on every call; there is no input to check.
        ''' </summary>
        Public Sub SetWhere_Promo_ID_IsNull()
            m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_ID IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Promo_ID_IsNotNull()
            m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Name_TX = value. It calls AddCriteria without a fifth argument, and that is the
        ''' only difference from EqualsNoCase. Nothing or whitespace-only input adds nothing.
        ''' Otherwise the value is passed untrimmed, so "  Cola " keeps its spaces.
        ''' </summary>
        Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Adds a Contains test on Name_TX, passing True as the fifth AddCriteria argument, as
        ''' StartsWith, EndsWith and EqualsNoCase also do. Blank input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix match on Name_TX, using the same guards as Contains and the same True flag.
        ''' </summary>
        Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix match on Name_TX. The untrimmed value is used, so trailing spaces in the input
        ''' become part of the suffix being matched.
        ''' </summary>
        Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Uses the _Equals operator like Equals but adds the True flag that the Contains family
        ''' passes.
        ''' </summary>
        Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Chooses the operator from a short code: "C", "E" or empty, "SW", "EW", or "ENC". Any
        ''' other code, including lower-case "c", matches no branch and adds nothing. Under VB
        ''' string comparison a QueryOption of Nothing equals "", so it follows the "E" path. The
        ''' value guard runs before the code is examined.
        ''' </summary>
        Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' The branches are tested in order and the first match wins. Each branch makes
                    ' exactly one AddCriteria call.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Creates an InQuery criterion listing the given Name_TX strings. Entries are not trimmed
        ''' or checked for blanks. A Nothing list fails on Count.
        ''' </summary>
        Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Name_TX"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Name_TX IS NULL with the "String" type label on every call.
        ''' </summary>
        Public Sub SetWhere_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Name_TX IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Name_TX_IsNotNull()
            m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Style_TX = value, with no fifth argument, when the trimmed text is not empty.
        ''' Nothing adds nothing.
        ''' </summary>
        Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Style_TX with the True flag. Example: "blu" is passed exactly as typed.
        ''' </summary>
        Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Style_TX; whitespace-only input is dropped before AddCriteria is reached.
        ''' </summary>
        Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Style_TX; the value keeps any surrounding spaces.
        ''' </summary>
        Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Style_TX with the True flag. Blank input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Uses the same code table as SetWhere_Name_TX for Style_TX. An unknown code such as "X"
        ''' leaves the query unchanged without any signal.
        ''' </summary>
        Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' The first matching branch adds the single Style_TX criterion.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Style_TX from the given strings. An empty list adds nothing; a Nothing
        ''' list throws on Count.
        ''' </summary>
        Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Style_TX"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Style_TX IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Style_TX_IsNull()
            m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Style_TX IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Style_TX_IsNotNull()
            m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Size_TX = value as text, so "10" and "10.0" are different values here even though
        ''' they are numerically equal.
        ''' </summary>
        Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Size_TX with the True flag; blank or Nothing input is dropped.
        ''' </summary>
        Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Size_TX. Example: "X" is passed as "X", with no trimming.
        ''' </summary>
        Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Size_TX using the untrimmed value.
        ''' </summary>
        Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Size_TX with the True flag.
        ''' </summary>
        Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Applies the code-driven operator choice to Size_TX. Empty or Nothing codes give plain
        ''' Equals, and unknown codes add nothing.
        ''' </summary>
        Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Branch order decides the operator; exactly one AddCriteria call runs when a
                    ' code matches.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Size_TX over the caller's strings. An empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Size_TX"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Size_TX IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Size_TX_IsNull()
            m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Size_TX IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Size_TX_IsNotNull()
            m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Color_ID = CDec(value) for a non-zero numeric string. "0" is dropped, so this
        ''' method cannot select the zero id.
        ''' </summary>
        Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds Color_ID &gt; value. It accepts "0" and passes the text unconverted.
        ''' </summary>
        Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Color_ID; the string entries are not checked for being numeric, and an
        ''' empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Color_ID"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Color_ID IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Color_ID_IsNull()
            m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Color_ID IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Color_ID_IsNotNull()
            m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Mfg_ID = CDec(value). Whitespace-only text is rejected before IsNumeric runs, and
        ''' zero is rejected after CDbl.
        ''' </summary>
        Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds Mfg_ID &gt; value with the original text. Example: "5" gives Mfg_ID &gt; "5" under
        ''' the "Decimal" label.
        ''' </summary>
        Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Mfg_ID built from strings. A Nothing list throws on Count.
        ''' </summary>
        Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Mfg_ID"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Mfg_ID IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mfg_ID_IsNull()
            m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Mfg_ID IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mfg_ID_IsNotNull()
            m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Ref_Item_CD = value. This column is handled as text, so leading zeros in the input
        ''' are kept exactly as typed.
        ''' </summary>
        Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Ref_Item_CD with the True flag; blank input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Ref_Item_CD. Example: "00" is passed as "00", not as a number.
        ''' </summary>
        Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Ref_Item_CD with the untrimmed value.
        ''' </summary>
        Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Ref_Item_CD with the True flag.
        ''' </summary>
        Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Ref_Item_CD. "SW" gives a prefix test, "EW" a suffix
        ''' test, and an unknown code adds nothing.
        ''' </summary>
        Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' The first branch whose code matches makes the only AddCriteria call.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Ref_Item_CD. The list entries go in untrimmed, and an empty list adds
        ''' nothing.
        ''' </summary>
        Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Ref_Item_CD"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Ref_Item_CD IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Ref_Item_CD_IsNull()
            m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Ref_Item_CD IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Ref_Item_CD_IsNotNull()
            m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_Name_TX = value when the trimmed text is not empty.
        ''' </summary>
        Public Sub SetWhere_Promo_Name_TX_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Promo_Name_TX with the True flag.
        ''' </summary>
        Public Sub SetWhere_Promo_Name_TX_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Promo_Name_TX; Nothing input is caught by the outer check before Trim
        ''' runs.
        ''' </summary>
        Public Sub SetWhere_Promo_Name_TX_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Promo_Name_TX.
        ''' </summary>
        Public Sub SetWhere_Promo_Name_TX_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Promo_Name_TX with the True flag.
        ''' </summary>
        Public Sub SetWhere_Promo_Name_TX_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Promo_Name_TX. A blank value adds nothing whatever code
        ''' is given.
        ''' </summary>
        Public Sub SetWhere_Promo_Name_TX(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Only one branch runs, and "" or Nothing codes resolve to plain Equals.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Promo_Name_TX over the given strings; an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_Promo_Name_TX_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Promo_Name_TX"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Promo_Name_TX IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Promo_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_Name_TX IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Promo_Name_TX_IsNotNull()
            m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Store_ID = CDec(value) for a non-zero numeric string. Example: "3" becomes 3D, and
        ''' "0" adds nothing.
        ''' </summary>
        Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds Store_ID &gt; value. Zero passes, so "0" adds a test for ids above zero.
        ''' </summary>
        Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Store_ID from string entries. A Nothing list throws on Count.
        ''' </summary>
        Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Store_ID"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Store_ID IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Store_ID_IsNull()
            m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Store_ID IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Store_ID_IsNotNull()
            m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Start_DT = CDate(value) without setting truncation, unlike DateTrunc, so the time
        ''' part of the parsed value takes part in the comparison. IsDate and CDate follow the
        ''' current culture's date format. Text that is not a date adds nothing.
        ''' </summary>
        Public Sub SetWhere_Start_DT_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                    m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Forwards to the three-argument overload with truncation switched on.
        ''' </summary>
        Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            SetWhere_Start_DT_Range(StartValue, EndValue, True)
        End Sub
        ''' <summary>
        ''' StartValue must be a non-blank date string, or nothing is added even when EndValue is
        ''' valid. If both values are dates, a Between criterion from StartValue to EndValue is
        ''' added. If only StartValue is a date, an equality test on that date is added. The code
        ''' does not check that StartValue comes before EndValue.
        ''' </summary>
        Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
            If StartValue IsNot Nothing Then
                If Not String.IsNullOrEmpty(StartValue.Trim) Then
                    ' IsDate(Nothing) and IsDate("") return False, so a missing EndValue falls
                    ' through to the single-date branch.
                    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                        Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        With Q
                            .colname = "Start_DT"
                            .value = CDate(StartValue)
                            .Endvalue = CDate(EndValue)
                            .op = DataqueryOps.Between
                            .TruncDate = TruncDateField
                        End With
                    ElseIf IsDate(StartValue) Then
                        ' Single-date fallback. It sets DataType explicitly and passes
                        ' TruncDateField through, so the two-argument overload gives a whole-day
                        ' equality.
                        Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        With Q
                            .colname = "Start_DT"
                            .value = CDate(StartValue)
                            .op = DataqueryOps._Equals
                            .TruncDate = TruncDateField
                            .DataType = "DateTime"
                        End With
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' Equality on Start_DT with TruncDate forced on. This gives the same criterion as the
        ''' Range overload called with only a start date and TruncDateField set to True.
        ''' </summary>
        Public Sub SetWhere_Start_DT_DateTrunc(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                    Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    With Q
                        .colname = "Start_DT"
                        .value = CDate(value)
                        .op = DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End Sub
        ''' <summary>
        ''' Takes a Date, which can never be Nothing, so every call adds Start_DT &gt; value with no
        ''' checks.
        ''' </summary>
        Public Sub SetWhere_Start_DT_GreaterThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Adds Start_DT &lt; value on every call; the comparison is strict, as its operator name
        ''' shows.
        ''' </summary>
        Public Sub SetWhere_Start_DT_LessThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.LessThan)
        End Sub
        ''' <summary>
        ''' Adds Start_DT IS NULL on every call, using the "DateTime" type label.
        ''' </summary>
        Public Sub SetWhere_Start_DT_IsNull()
            m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Start_DT IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Start_DT_IsNotNull()
            m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds End_DT = CDate(value) without truncation. Non-date or blank text adds nothing.
        ''' </summary>
        Public Sub SetWhere_End_DT_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                    m_DataQuery.AddCriteria("End_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Forwards to the three-argument End_DT range overload with TruncDateField set to True.
        ''' </summary>
        Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            SetWhere_End_DT_Range(StartValue, EndValue, True)
        End Sub
        ''' <summary>
        ''' Between on End_DT when both strings are dates; equality on StartValue alone when only
        ''' StartValue is a date; nothing when StartValue is Nothing, blank or not a date.
        ''' </summary>
        Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
            If StartValue IsNot Nothing Then
                If Not String.IsNullOrEmpty(StartValue.Trim) Then
                    ' A non-date EndValue such as "open" is treated the same as a missing one and
                    ' leads to the single-date branch.
                    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                        Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        With Q
                            .colname = "End_DT"
                            .value = CDate(StartValue)
                            .Endvalue = CDate(EndValue)
                            .op = DataqueryOps.Between
                            .TruncDate = TruncDateField
                        End With
                    ElseIf IsDate(StartValue) Then
                        Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        With Q
                            .colname = "End_DT"
                            .value = CDate(StartValue)
                            .op = DataqueryOps._Equals
                            .TruncDate = TruncDateField
                            .DataType = "DateTime"
                        End With
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' Equality on End_DT with TruncDate always True and DataType set to "DateTime".
        ''' </summary>
        Public Sub SetWhere_End_DT_DateTrunc(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                    Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    With Q
                        .colname = "End_DT"
                        .value = CDate(value)
                        .op = DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End Sub
        ''' <summary>
        ''' Adds End_DT &gt; value on every call; a value equal to the boundary does not match,
        ''' unlike in SetWhere_End_DT_IsNullOrGreaterThan.
        ''' </summary>
        Public Sub SetWhere_End_DT_GreaterThan(ByVal value As Date)
            m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Adds End_DT &lt; value on every call; a Date argument needs no null check.
        ''' </summary>
        Public Sub SetWhere_End_DT_LessThan(ByVal value As Date)
            m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.LessThan)
        End Sub
        ''' <summary>
        ''' Adds End_DT IS NULL as a single criterion, without the parentheses that the grouped
        ''' method adds.
        ''' </summary>
        Public Sub SetWhere_End_DT_IsNull()
            m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds End_DT IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_End_DT_IsNotNull()
            m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_Type = value as text when the trimmed input is not empty.
        ''' </summary>
        Public Sub SetWhere_Promo_Type_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Promo_Type with the True flag.
        ''' </summary>
        Public Sub SetWhere_Promo_Type_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Promo_Type; whitespace-only input is dropped.
        ''' </summary>
        Public Sub SetWhere_Promo_Type_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Promo_Type using the value as given.
        ''' </summary>
        Public Sub SetWhere_Promo_Type_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Promo_Type with the True flag.
        ''' </summary>
        Public Sub SetWhere_Promo_Type_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Promo_Type. Example: ("A", "C") adds a Contains test for
        ''' "A", and ("A", "Z") adds nothing.
        ''' </summary>
        Public Sub SetWhere_Promo_Type(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' The branches run in order and at most one criterion is added.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Promo_Type from the caller's list; an empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_Promo_Type_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Promo_Type"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Promo_Type IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Promo_Type_IsNull()
            m_DataQuery.AddCriteria("Promo_Type", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_Type IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Promo_Type_IsNotNull()
            m_DataQuery.AddCriteria("Promo_Type", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds PrimaryItemNum = value. The column is matched as text, not as a number, so "007"
        ''' and "7" differ.
        ''' </summary>
        Public Sub SetWhere_PrimaryItemNum_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on PrimaryItemNum with the True flag.
        ''' </summary>
        Public Sub SetWhere_PrimaryItemNum_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on PrimaryItemNum; blank or Nothing input adds nothing.
        ''' </summary>
        Public Sub SetWhere_PrimaryItemNum_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on PrimaryItemNum. Example: "45" is passed as "45", with no trimming.
        ''' </summary>
        Public Sub SetWhere_PrimaryItemNum_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on PrimaryItemNum with the True flag.
        ''' </summary>
        Public Sub SetWhere_PrimaryItemNum_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for PrimaryItemNum. The value is checked before the code, so
        ''' a blank value with any code adds nothing.
        ''' </summary>
        Public Sub SetWhere_PrimaryItemNum(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' The first matching code picks the operator; unknown codes fall through with
                    ' no criterion.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on PrimaryItemNum over string entries that are not checked; an empty list
        ''' is skipped.
        ''' </summary>
        Public Sub SetWhere_PrimaryItemNum_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "PrimaryItemNum"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds PrimaryItemNum IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PrimaryItemNum_IsNull()
            m_DataQuery.AddCriteria("PrimaryItemNum", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds PrimaryItemNum IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PrimaryItemNum_IsNotNull()
            m_DataQuery.AddCriteria("PrimaryItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Vendor_ID = CDec(value) for a non-zero numeric string; "0" and "0.00" add nothing.
        ''' </summary>
        Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds Vendor_ID &gt; value with the unconverted text, and accepts zero.
        ''' </summary>
        Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Vendor_ID from strings. A Nothing list throws on Count.
        ''' </summary>
        Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Vendor_ID"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Vendor_ID IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Vendor_ID_IsNull()
            m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Vendor_ID IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Vendor_ID_IsNotNull()
            m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Vendor_Name_TX = value when it is not blank. The value is passed untrimmed.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Vendor_Name_TX with the True flag.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Vendor_Name_TX; whitespace-only input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Vendor_Name_TX.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Vendor_Name_TX with the True flag.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Vendor_Name_TX; "ENC" gives the flagged _Equals call.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Only one AddCriteria call runs per invocation, chosen by the first matching
                    ' code.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Vendor_Name_TX over the caller's strings; an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Vendor_Name_TX"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Vendor_Name_TX IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Vendor_Name_TX IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
            m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Vendor_YN = value as text when the trimmed input is not empty.
        ''' </summary>
        Public Sub SetWhere_Vendor_YN_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Vendor_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_Vendor_YN_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Vendor_YN.
        ''' </summary>
        Public Sub SetWhere_Vendor_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Vendor_YN; blank input is dropped.
        ''' </summary>
        Public Sub SetWhere_Vendor_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Vendor_YN with the True flag. Example: "y" is passed as "y".
        ''' </summary>
        Public Sub SetWhere_Vendor_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Vendor_YN; Nothing and empty codes give plain Equals.
        ''' </summary>
        Public Sub SetWhere_Vendor_YN(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' The first match wins; unknown codes leave the query unchanged.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Vendor_YN from the given strings; an empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_Vendor_YN_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Vendor_YN"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Vendor_YN IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Vendor_YN_IsNull()
            m_DataQuery.AddCriteria("Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Vendor_YN IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Vendor_YN_IsNotNull()
            m_DataQuery.AddCriteria("Vendor_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Mfg_YN = value when it is not blank, with no fifth argument.
        ''' </summary>
        Public Sub SetWhere_Mfg_YN_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Mfg_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_Mfg_YN_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Mfg_YN.
        ''' </summary>
        Public Sub SetWhere_Mfg_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Mfg_YN using the untrimmed value.
        ''' </summary>
        Public Sub SetWhere_Mfg_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Mfg_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_Mfg_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Mfg_YN. Codes are compared exactly, so "sw" is not
        ''' treated as "SW".
        ''' </summary>
        Public Sub SetWhere_Mfg_YN(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Exactly one branch runs when the code matches; otherwise no criterion is
                    ' added.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Mfg_YN. A Nothing list throws on Count, and an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_Mfg_YN_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Mfg_YN"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Mfg_YN IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mfg_YN_IsNull()
            m_DataQuery.AddCriteria("Mfg_YN", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Mfg_YN IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mfg_YN_IsNotNull()
            m_DataQuery.AddCriteria("Mfg_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Rain_Check_YN = value when the trimmed text is not empty.
        ''' </summary>
        Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Rain_Check_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Rain_Check_YN; Nothing input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Rain_Check_YN.
        ''' </summary>
        Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Rain_Check_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Rain_Check_YN, following the same code table as the
        ''' other text columns.
        ''' </summary>
        Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Branch order sets precedence; only the first matching code adds a criterion.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Rain_Check_YN over the caller's strings; an empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Rain_Check_YN"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Rain_Check_YN IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Rain_Check_YN_IsNull()
            m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Rain_Check_YN IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Rain_Check_YN_IsNotNull()
            m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds PromoPrice_ID = CDec(value) for a non-zero numeric string. Example: "15" becomes
        ''' 15D.
        ''' </summary>
        Public Sub SetWhere_PromoPrice_ID_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("PromoPrice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds PromoPrice_ID &gt; value and accepts zero; the text goes through unconverted.
        ''' </summary>
        Public Sub SetWhere_PromoPrice_ID_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("PromoPrice_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on PromoPrice_ID from string entries that are not checked.
        ''' </summary>
        Public Sub SetWhere_PromoPrice_ID_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "PromoPrice_ID"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds PromoPrice_ID IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PromoPrice_ID_IsNull()
            m_DataQuery.AddCriteria("PromoPrice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds PromoPrice_ID IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PromoPrice_ID_IsNotNull()
            m_DataQuery.AddCriteria("PromoPrice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_Split_Price_NR = CDec(value). Fractions pass ("0.5" becomes 0.5D), but an
        ''' exact zero is dropped by the CDbl test.
        ''' </summary>
        Public Sub SetWhere_Promo_Split_Price_NR_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Promo_Split_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds Promo_Split_Price_NR &gt; value, so "0" selects values above zero.
        ''' </summary>
        Public Sub SetWhere_Promo_Split_Price_NR_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Promo_Split_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Promo_Split_Price_NR using strings; values such as "1.50" go in as text.
        ''' </summary>
        Public Sub SetWhere_Promo_Split_Price_NR_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Promo_Split_Price_NR"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Promo_Split_Price_NR IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Promo_Split_Price_NR_IsNull()
            m_DataQuery.AddCriteria("Promo_Split_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_Split_Price_NR IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Promo_Split_Price_NR_IsNotNull()
            m_DataQuery.AddCriteria("Promo_Split_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_Tier_Type = value when it is not blank.
        ''' </summary>
        Public Sub SetWhere_Promo_Tier_Type_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Promo_Tier_Type with the True flag.
        ''' </summary>
        Public Sub SetWhere_Promo_Tier_Type_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Promo_Tier_Type.
        ''' </summary>
        Public Sub SetWhere_Promo_Tier_Type_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Promo_Tier_Type; whitespace-only input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Promo_Tier_Type_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Promo_Tier_Type with the True flag.
        ''' </summary>
        Public Sub SetWhere_Promo_Tier_Type_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Promo_Tier_Type; unknown codes add nothing.
        ''' </summary>
        Public Sub SetWhere_Promo_Tier_Type(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' At most one AddCriteria call runs, chosen by the order of the branches.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Promo_Tier_Type from the given strings; an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_Promo_Tier_Type_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Promo_Tier_Type"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Promo_Tier_Type IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Promo_Tier_Type_IsNull()
            m_DataQuery.AddCriteria("Promo_Tier_Type", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Promo_Tier_Type IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Promo_Tier_Type_IsNotNull()
            m_DataQuery.AddCriteria("Promo_Tier_Type", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds RegPrice = CDec(value). Example: "2.49" becomes 2.49D. A zero price cannot be
        ''' matched here because "0" fails the CDbl test; SetWhere_RegPrice_IN_List takes "0"
        ''' because it does not check values.
        ''' </summary>
        Public Sub SetWhere_RegPrice_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("RegPrice", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds RegPrice &gt; value, passing the text unconverted; "0" is allowed.
        ''' </summary>
        Public Sub SetWhere_RegPrice_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("RegPrice", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on RegPrice from strings; the entries are not checked for being numeric.
        ''' </summary>
        Public Sub SetWhere_RegPrice_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "RegPrice"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds RegPrice IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_RegPrice_IsNull()
            m_DataQuery.AddCriteria("RegPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds RegPrice IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_RegPrice_IsNotNull()
            m_DataQuery.AddCriteria("RegPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds PromoPrice = CDec(value) for a non-zero numeric string; "0.00" adds nothing.
        ''' </summary>
        Public Sub SetWhere_PromoPrice_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("PromoPrice", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds PromoPrice &gt; value with the original text. Example: "1" gives PromoPrice &gt;
        ''' "1".
        ''' </summary>
        Public Sub SetWhere_PromoPrice_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("PromoPrice", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on PromoPrice using the caller's strings. A Nothing list throws on Count.
        ''' </summary>
        Public Sub SetWhere_PromoPrice_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "PromoPrice"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds PromoPrice IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PromoPrice_IsNull()
            m_DataQuery.AddCriteria("PromoPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds PromoPrice IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PromoPrice_IsNotNull()
            m_DataQuery.AddCriteria("PromoPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds MixMatchPrice = CDec(value), using the same zero and numeric checks as the other
        ''' decimal columns.
        ''' </summary>
        Public Sub SetWhere_MixMatchPrice_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("MixMatchPrice", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds MixMatchPrice &gt; value; zero and negative numbers pass.
        ''' </summary>
        Public Sub SetWhere_MixMatchPrice_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("MixMatchPrice", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on MixMatchPrice from unchecked strings; an empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_MixMatchPrice_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "MixMatchPrice"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds MixMatchPrice IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_MixMatchPrice_IsNull()
            m_DataQuery.AddCriteria("MixMatchPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds MixMatchPrice IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_MixMatchPrice_IsNotNull()
            m_DataQuery.AddCriteria("MixMatchPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds MixMatchID = CDec(value) for a non-zero numeric string; blank text is rejected
        ''' before IsNumeric runs.
        ''' </summary>
        Public Sub SetWhere_MixMatchID_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("MixMatchID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds MixMatchID &gt; value with the text unconverted.
        ''' </summary>
        Public Sub SetWhere_MixMatchID_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("MixMatchID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on MixMatchID from strings; an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_MixMatchID_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "MixMatchID"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds MixMatchID IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_MixMatchID_IsNull()
            m_DataQuery.AddCriteria("MixMatchID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds MixMatchID IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_MixMatchID_IsNotNull()
            m_DataQuery.AddCriteria("MixMatchID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Ref_Mix_Match_CD = value as text, unlike MixMatchID, which is handled as Decimal.
        ''' </summary>
        Public Sub SetWhere_Ref_Mix_Match_CD_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Ref_Mix_Match_CD with the True flag.
        ''' </summary>
        Public Sub SetWhere_Ref_Mix_Match_CD_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Ref_Mix_Match_CD.
        ''' </summary>
        Public Sub SetWhere_Ref_Mix_Match_CD_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Ref_Mix_Match_CD; whitespace-only input is dropped.
        ''' </summary>
        Public Sub SetWhere_Ref_Mix_Match_CD_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Ref_Mix_Match_CD with the True flag.
        ''' </summary>
        Public Sub SetWhere_Ref_Mix_Match_CD_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Ref_Mix_Match_CD; Nothing and "" give plain Equals.
        ''' </summary>
        Public Sub SetWhere_Ref_Mix_Match_CD(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' The first matching branch adds the only criterion.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Ref_Mix_Match_CD over the given strings; an empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_Ref_Mix_Match_CD_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Ref_Mix_Match_CD"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Ref_Mix_Match_CD IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Ref_Mix_Match_CD_IsNull()
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Ref_Mix_Match_CD IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Ref_Mix_Match_CD_IsNotNull()
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Mix_Match_Qty = CDec(value). Example: "3" becomes 3D, and a zero quantity adds
        ''' nothing.
        ''' </summary>
        Public Sub SetWhere_Mix_Match_Qty_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Mix_Match_Qty", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds Mix_Match_Qty &gt; value; "0" is accepted and passed as text.
        ''' </summary>
        Public Sub SetWhere_Mix_Match_Qty_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Mix_Match_Qty", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Mix_Match_Qty from string entries that are not checked.
        ''' </summary>
        Public Sub SetWhere_Mix_Match_Qty_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Mix_Match_Qty"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Mix_Match_Qty IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mix_Match_Qty_IsNull()
            m_DataQuery.AddCriteria("Mix_Match_Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Mix_Match_Qty IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mix_Match_Qty_IsNotNull()
            m_DataQuery.AddCriteria("Mix_Match_Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds PromoActive_YN = value when the trimmed text is not empty.
        ''' </summary>
        Public Sub SetWhere_PromoActive_YN_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on PromoActive_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_PromoActive_YN_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on PromoActive_YN.
        ''' </summary>
        Public Sub SetWhere_PromoActive_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on PromoActive_YN; Nothing input adds nothing.
        ''' </summary>
        Public Sub SetWhere_PromoActive_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on PromoActive_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_PromoActive_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for PromoActive_YN, using the same code table as the other
        ''' text columns.
        ''' </summary>
        Public Sub SetWhere_PromoActive_YN(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' One branch at most runs; an unknown code adds nothing.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on PromoActive_YN from the caller's strings; an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_PromoActive_YN_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "PromoActive_YN"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds PromoActive_YN IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PromoActive_YN_IsNull()
            m_DataQuery.AddCriteria("PromoActive_YN", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds PromoActive_YN IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PromoActive_YN_IsNotNull()
            m_DataQuery.AddCriteria("PromoActive_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Creat_BY = value as text when it is not blank, with no trimming.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Creat_BY with the True flag.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Creat_BY.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Creat_BY; whitespace-only input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Creat_BY with the True flag.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Creat_BY; "EW" gives a suffix test.
        ''' </summary>
        Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Branch order decides which single criterion is added.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Creat_BY over the given strings. A Nothing list throws on Count.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Creat_BY"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Creat_BY IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_IsNull()
            m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Creat_BY IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_IsNotNull()
            m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Creat_DT = CDate(value) with no truncation, so a value carrying a time of day is
        ''' compared including that time. Non-date text adds nothing.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                    m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Forwards to the three-argument Creat_DT range overload with TruncDateField set to True.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            SetWhere_Creat_DT_Range(StartValue, EndValue, True)
        End Sub
        ''' <summary>
        ''' Between on Creat_DT when both strings are dates; equality on StartValue when only
        ''' StartValue is a date; nothing when StartValue is Nothing, blank or not a date, whatever
        ''' EndValue holds.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
            If StartValue IsNot Nothing Then
                If Not String.IsNullOrEmpty(StartValue.Trim) Then
                    ' Both IsDate checks must pass for the two-ended criterion; a Nothing EndValue
                    ' fails IsDate.
                    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                        Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        With Q
                            .colname = "Creat_DT"
                            .value = CDate(StartValue)
                            .Endvalue = CDate(EndValue)
                            .op = DataqueryOps.Between
                            .TruncDate = TruncDateField
                        End With
                    ElseIf IsDate(StartValue) Then
                        Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        With Q
                            .colname = "Creat_DT"
                            .value = CDate(StartValue)
                            .op = DataqueryOps._Equals
                            .TruncDate = TruncDateField
                            .DataType = "DateTime"
                        End With
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' Equality on Creat_DT with TruncDate forced True and DataType set to "DateTime".
        ''' </summary>
        Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                    Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    With Q
                        .colname = "Creat_DT"
                        .value = CDate(value)
                        .op = DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End Sub
        ''' <summary>
        ''' Adds Creat_DT &gt; value on every call; the Date parameter cannot be Nothing.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Adds Creat_DT &lt; value on every call, with no input checks.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
        End Sub
        ''' <summary>
        ''' Adds Creat_DT IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_IsNull()
            m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Creat_DT IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_IsNotNull()
            m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Mod_BY = value when the trimmed text is not empty.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Mod_BY with the True flag.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Mod_BY.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Mod_BY using the untrimmed value.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Mod_BY with the True flag.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Mod_BY; a blank value adds nothing whatever the code.
        ''' </summary>
        Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Only the first matching code's branch runs.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Mod_BY from the caller's strings; an empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Mod_BY"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Mod_BY IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_IsNull()
            m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Mod_BY IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_IsNotNull()
            m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Mod_DT = CDate(value) without truncation; parsing follows the current culture's
        ''' date format.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                    m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Forwards to the three-argument Mod_DT range overload with TruncDateField set to True.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            SetWhere_Mod_DT_Range(StartValue, EndValue, True)
        End Sub
        ''' <summary>
        ''' Between on Mod_DT for two valid date strings, or equality on StartValue alone when
        ''' EndValue is not a date. A StartValue that is missing or not a date adds nothing.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
            If StartValue IsNot Nothing Then
                If Not String.IsNullOrEmpty(StartValue.Trim) Then
                    ' A blank EndValue fails IsDate and sends control to the single-date branch.
                    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                        Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        With Q
                            .colname = "Mod_DT"
                            .value = CDate(StartValue)
                            .Endvalue = CDate(EndValue)
                            .op = DataqueryOps.Between
                            .TruncDate = TruncDateField
                        End With
                    ElseIf IsDate(StartValue) Then
                        Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        With Q
                            .colname = "Mod_DT"
                            .value = CDate(StartValue)
                            .op = DataqueryOps._Equals
                            .TruncDate = TruncDateField
                            .DataType = "DateTime"
                        End With
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' Equality on Mod_DT with TruncDate always True and DataType set to "DateTime".
        ''' </summary>
        Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                    Dim Q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    With Q
                        .colname = "Mod_DT"
                        .value = CDate(value)
                        .op = DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End Sub
        ''' <summary>
        ''' Adds Mod_DT &gt; value on every call; the comparison is strict.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Adds Mod_DT &lt; value on every call.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
            m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
        End Sub
        ''' <summary>
        ''' Adds Mod_DT IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_IsNull()
            m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Mod_DT IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_IsNotNull()
            m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Activ_YN = value when it is not blank; a separate column from PromoActive_YN.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Activ_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Activ_YN.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Activ_YN; whitespace-only input is dropped.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Activ_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Activ_YN; Nothing and "" codes give plain Equals.
        ''' </summary>
        Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' At most one criterion is added, chosen by the first matching code.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Activ_YN over the given strings; an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Activ_YN"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Activ_YN IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_IsNull()
            m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Activ_YN IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_IsNotNull()
            m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Ref_Unit_CD = CDec(value). This column is handled as Decimal, so text codes such as
        ''' "EA" fail IsNumeric and add nothing.
        ''' </summary>
        Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds Ref_Unit_CD &gt; value; numeric text including "0" is passed unconverted.
        ''' </summary>
        Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Ref_Unit_CD from strings that are not checked; an empty list adds
        ''' nothing.
        ''' </summary>
        Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Ref_Unit_CD"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Ref_Unit_CD IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Ref_Unit_CD_IsNull()
            m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Ref_Unit_CD IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
            m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Unit_Name_TX = value as text when the trimmed input is not empty.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Unit_Name_TX with the True flag.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Unit_Name_TX.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Unit_Name_TX; Nothing input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Unit_Name_TX with the True flag.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Unit_Name_TX; unknown codes leave the query unchanged.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' The first matching branch makes the single AddCriteria call.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Unit_Name_TX from the caller's strings. A Nothing list throws on Count.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Unit_Name_TX"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Unit_Name_TX IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Unit_Name_TX IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_IsNotNull()
            m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Combination_YN = value when it is not blank.
        ''' </summary>
        Public Sub SetWhere_Combination_YN_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Combination_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_Combination_YN_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Combination_YN.
        ''' </summary>
        Public Sub SetWhere_Combination_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Combination_YN; whitespace-only input adds nothing.
        ''' </summary>
        Public Sub SetWhere_Combination_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Combination_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_Combination_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Combination_YN, using the same code table as the other
        ''' text columns.
        ''' </summary>
        Public Sub SetWhere_Combination_YN(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Branch order gives precedence; exactly one criterion for a known code.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Combination_YN over the given strings; an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_Combination_YN_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Combination_YN"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Combination_YN IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Combination_YN_IsNull()
            m_DataQuery.AddCriteria("Combination_YN", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Combination_YN IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Combination_YN_IsNotNull()
            m_DataQuery.AddCriteria("Combination_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds SetCombinaton_YN = value when the trimmed text is not empty. The column name is
        ''' used exactly as spelled here.
        ''' </summary>
        Public Sub SetWhere_SetCombinaton_YN_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on SetCombinaton_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_SetCombinaton_YN_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on SetCombinaton_YN.
        ''' </summary>
        Public Sub SetWhere_SetCombinaton_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on SetCombinaton_YN; Nothing input adds nothing.
        ''' </summary>
        Public Sub SetWhere_SetCombinaton_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on SetCombinaton_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_SetCombinaton_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for SetCombinaton_YN; a blank value adds nothing.
        ''' </summary>
        Public Sub SetWhere_SetCombinaton_YN(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Only the first matching code's branch adds a criterion.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on SetCombinaton_YN from the caller's strings; an empty list adds nothing.
        ''' </summary>
        Public Sub SetWhere_SetCombinaton_YN_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "SetCombinaton_YN"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds SetCombinaton_YN IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_SetCombinaton_YN_IsNull()
            m_DataQuery.AddCriteria("SetCombinaton_YN", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds SetCombinaton_YN IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_SetCombinaton_YN_IsNotNull()
            m_DataQuery.AddCriteria("SetCombinaton_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Vendor_Part_No = value as text, so dashes and leading zeros in the input are kept.
        ''' </summary>
        Public Sub SetWhere_Vendor_Part_No_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on Vendor_Part_No with the True flag. Example: "12-" is passed exactly as
        ''' typed.
        ''' </summary>
        Public Sub SetWhere_Vendor_Part_No_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on Vendor_Part_No.
        ''' </summary>
        Public Sub SetWhere_Vendor_Part_No_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on Vendor_Part_No; whitespace-only input is dropped.
        ''' </summary>
        Public Sub SetWhere_Vendor_Part_No_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on Vendor_Part_No with the True flag.
        ''' </summary>
        Public Sub SetWhere_Vendor_Part_No_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for Vendor_Part_No; "C" gives Contains.
        ''' </summary>
        Public Sub SetWhere_Vendor_Part_No(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' At most one AddCriteria call runs, picked by branch order.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Vendor_Part_No over the given strings; an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_Vendor_Part_No_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Vendor_Part_No"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Vendor_Part_No IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Vendor_Part_No_IsNull()
            m_DataQuery.AddCriteria("Vendor_Part_No", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Vendor_Part_No IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Vendor_Part_No_IsNotNull()
            m_DataQuery.AddCriteria("Vendor_Part_No", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds PLU_TX = value as text, with no numeric conversion, so "0042" and "42" differ.
        ''' </summary>
        Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on PLU_TX with the True flag.
        ''' </summary>
        Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on PLU_TX; Nothing or blank input adds nothing.
        ''' </summary>
        Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on PLU_TX.
        ''' </summary>
        Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on PLU_TX with the True flag.
        ''' </summary>
        Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for PLU_TX; unknown codes add nothing.
        ''' </summary>
        Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' The first matching code decides the single criterion.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on PLU_TX over the caller's strings. A Nothing list throws on Count.
        ''' </summary>
        Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "PLU_TX"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds PLU_TX IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PLU_TX_IsNull()
            m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds PLU_TX IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_PLU_TX_IsNotNull()
            m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds Dept_Num_ID = CDec(value) for a non-zero numeric string. Example: "20" becomes 20D,
        ''' and "0" is dropped.
        ''' </summary>
        Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds Dept_Num_ID &gt; value; zero passes and the text goes through unconverted.
        ''' </summary>
        Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on Dept_Num_ID from strings that are not checked; an empty list adds
        ''' nothing.
        ''' </summary>
        Public Sub SetWhere_Dept_Num_ID_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "Dept_Num_ID"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds Dept_Num_ID IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Dept_Num_ID_IsNull()
            m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds Dept_Num_ID IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_Dept_Num_ID_IsNotNull()
            m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds TransmitToScale_YN = value when the trimmed text is not empty.
        ''' </summary>
        Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on TransmitToScale_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on TransmitToScale_YN.
        ''' </summary>
        Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on TransmitToScale_YN; whitespace-only input adds nothing.
        ''' </summary>
        Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on TransmitToScale_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for TransmitToScale_YN; Nothing and "" codes give plain
        ''' Equals.
        ''' </summary>
        Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Exactly one branch runs for a known code.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on TransmitToScale_YN over the given strings; an empty list is skipped.
        ''' </summary>
        Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "TransmitToScale_YN"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds TransmitToScale_YN IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_TransmitToScale_YN_IsNull()
            m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds TransmitToScale_YN IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
            m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub
        ''' <summary>
        ''' Adds SendSpecialPrices_YN = value when it is not blank.
        ''' </summary>
        Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Contains test on SendSpecialPrices_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Prefix test on SendSpecialPrices_YN.
        ''' </summary>
        Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Suffix test on SendSpecialPrices_YN; Nothing input adds nothing.
        ''' </summary>
        Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' _Equals on SendSpecialPrices_YN with the True flag.
        ''' </summary>
        Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Code-driven operator choice for SendSpecialPrices_YN, using the same code table as the
        ''' other text columns; an unknown code adds nothing.
        ''' </summary>
        Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
            If value IsNot Nothing Then
                If Not String.IsNullOrEmpty(value.Trim) Then
                    ' Branch order picks the operator, and only one criterion is added.
                    If QueryOption = "C" Then '  Then Contains
                        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
                    ElseIf QueryOption = "E" Or QueryOption = "" Then ' Equals
                        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
                    ElseIf QueryOption = "SW" Then ' Starts With
                        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
                    ElseIf QueryOption = "EW" Then ' Ends with
                        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
                    ElseIf QueryOption = "ENC" Or QueryOption = "" Then ' Equals ignoring case
                        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' InQuery test on SendSpecialPrices_YN from the caller's strings; an empty list adds
        ''' nothing, and a Nothing list throws on Count.
        ''' </summary>
        Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As List(Of String))
            If values.Count > 0 Then ' we need some values for this many lines
                Dim Q As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                With Q
                    .colname = "SendSpecialPrices_YN"
                    .op = DataqueryOps.InQuery
                    .StaticInValues = values
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds SendSpecialPrices_YN IS NULL on every call.
        ''' </summary>
        Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Adds SendSpecialPrices_YN IS NOT NULL on every call.
        ''' </summary>
        Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub

#End Region

    End Class
