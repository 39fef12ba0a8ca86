' Adds WHERE criteria for promotion lookups to the DataQuery inherited from BaseQueryHelper. Each
' SetWhere method adds at most one top-level criterion. It does so either by calling AddCriteria
' with a column, value, type tag and operator, or by taking a criterion from NewQueryCriteria and
' setting its fields directly. Methods that take strings skip Nothing, blank, non-numeric or
' unparseable input and add no filter, so callers can pass raw form text. Successive calls build
' up on the same query, and a few methods nest subqueries against the price and upc tables or a
' parenthesised OR group.
Imports GalriVik
''' <summary>
''' Keeps no fields of its own. Every method writes into the query that the base class exposes,
''' through either Me.DataQuery or m_DataQuery.
''' </summary>
Public Class V_PromoLocatorQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds nothing beyond the base constructor. The query that every SetWhere method writes into
    ''' comes from BaseQueryHelper.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Keeps only promotions whose Promo_ID is absent from the named subquery "Select Promo_ID from
    ''' Price". That subquery is narrowed by three criteria: Item_ID equal to the given item,
    ''' Promo_ID not null, and Activ_YN equal to "Y". The result is promotions that have no active
    ''' price row for this item.
    ''' </summary>
    Public Sub SetWhere_ItemID_NotIN_Promo(ByVal ItemId As Integer)
        Dim oCriteria As GalriVik.DataQueryCriteria
        ' The outer criterion comes from NewQueryCriteria and is filled in place with no separate
        ' add call. The subquery criteria below are built with New, so each one has to be added to
        ' NameSubQueryCriteria explicitly or it is dropped.
        oCriteria = Me.DataQuery.NewQueryCriteria
        oCriteria.colname = "Promo_ID"
        oCriteria.op = GalriVik.DataqueryOps.NotInQuery
        oCriteria.NamedSubQuery = "Select Promo_ID from Price"
        ' ItemId is an Integer, so zero is not screened out here. The string-based Equals methods
        ' below do skip zero.
        Dim orderItemCri As New GalriVik.DataQueryCriteria
        orderItemCri.colname = "Item_ID"
        orderItemCri.op = DataqueryOps._Equals
        orderItemCri.value = ItemId
        oCriteria.NameSubQueryCriteria.Add(orderItemCri)
        ' Nulls are excluded from the subquery because SQL's NOT IN is never true for any row when
        ' its list holds a NULL. Without this step, one price row with no Promo_ID would filter
        ' out every promotion.
        Dim columEndCriteria As New GalriVik.DataQueryCriteria
        columEndCriteria.colname = "Promo_ID"
        columEndCriteria.op = GalriVik.DataqueryOps.IsNotNull
        oCriteria.NameSubQueryCriteria.Add(columEndCriteria)
        ' Activ_YN here belongs to the subquery, so it tests the price rows the subquery reads,
        ' not the outer promotion.
        Dim columnCriteria As New GalriVik.DataQueryCriteria
        columnCriteria.colname = "Activ_YN"
        columnCriteria.op = GalriVik.DataqueryOps._Equals
        columnCriteria.value = "Y"
        oCriteria.NameSubQueryCriteria.Add(columnCriteria)
    End Sub
    ''' <summary>
    ''' Matches promotions by barcode text. The subquery joins price to upc on item_id and returns
    ''' the promo_id of rows whose UPC_TX equals value, where both the upc row and the price row are
    ''' active. Nothing or whitespace-only input adds no filter.
    ''' </summary>
    Public Sub SetWhere_Sku_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        Dim oCriteria As GalriVik.DataQueryCriteria
        oCriteria = Me.DataQuery.NewQueryCriteria
        oCriteria.colname = "PROMO_ID"
        oCriteria.op = GalriVik.DataqueryOps.InQuery
        ' Both joined tables have an ACTIV_YN column, so the two flag criteria below are qualified
        ' with UPC. and PRICE. to say which table each one tests.
        oCriteria.NamedSubQuery = "Select promo_id from price inner join upc on price.item_id = upc.item_id"
        Dim NamedsubCol1 As New GalriVik.DataQueryCriteria
        NamedsubCol1.colname = "UPC_TX"
        ' The Trim above only checks for blank input. The value itself is passed untrimmed, so any
        ' surrounding spaces take part in the comparison.
        NamedsubCol1.value = value
        NamedsubCol1.op = GalriVik.DataqueryOps._Equals
        oCriteria.NameSubQueryCriteria.Add(NamedsubCol1)
        Dim NamedsubCol2 As New GalriVik.DataQueryCriteria
        NamedsubCol2.colname = "UPC.ACTIV_YN"
        NamedsubCol2.value = "Y"
        NamedsubCol2.op = GalriVik.DataqueryOps._Equals
        oCriteria.NameSubQueryCriteria.Add(NamedsubCol2)
        Dim NamedsubCol3 As New GalriVik.DataQueryCriteria
        NamedsubCol3.colname = "PRICE.ACTIV_YN"
        NamedsubCol3.value = "Y"
        NamedsubCol3.op = GalriVik.DataqueryOps._Equals
        oCriteria.NameSubQueryCriteria.Add(NamedsubCol3)

    End Sub
    ''' <summary>
    ''' Builds (End_DT IS NULL OR End_DT &gt; Now) together with PROMO_TYPE &lt;&gt; "REGPRICE".
    ''' This keeps promotions that have no end date or an end date still ahead, minus that promotion
    ''' type. StartParen on the first criterion and EndParen on the second keep the OR pair grouped,
    ''' so criteria added before or after cannot split it.
    ''' </summary>
    Public Sub SetWhere_CurrentPromotion()
        Dim oCriteria As GalriVik.DataQueryCriteria
        Dim oCriteria2 As GalriVik.DataQueryCriteria
        Dim oCriteria3 As GalriVik.DataQueryCriteria
        oCriteria = Me.DataQuery.NewQueryCriteria
        oCriteria.colname = "End_DT"
        oCriteria.op = GalriVik.DataqueryOps.IsNull
        oCriteria.StartParen = True
        ' The _Or condition on the first of the two parenthesised End_DT tests makes them
        ' alternatives. The other criteria do not set a condition and join the query in its usual
        ' way.
        oCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
        oCriteria2 = Me.DataQuery.NewQueryCriteria
        oCriteria2.colname = "End_DT"
        oCriteria2.op = GalriVik.DataqueryOps.GreaterThan
        oCriteria2.EndParen = True
        ' Now is read once, when this method runs, from the local clock. A helper that is kept and
        ' run later still compares against the moment the criterion was built.
        oCriteria2.value = Now
        ' The third criterion also comes from NewQueryCriteria and needs no add call. It sits
        ' outside the parentheses, so it applies whichever End_DT branch matches.
        oCriteria3 = Me.DataQuery.NewQueryCriteria
        oCriteria3.colname = "PROMO_TYPE"
        oCriteria3.op = GalriVik.DataqueryOps.NotEqual
        oCriteria3.value = "REGPRICE"

    End Sub
    ''' <summary>
    ''' Only numeric, non-zero strings add a filter. "12" becomes Decimal 12 with _Equals, while
    ''' "0", "0.0", "abc", blank or Nothing return without touching the query. CDbl is used only for
    ''' the zero test; CDec gives the value that is stored.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Promo_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here: "0" adds Promo_ID &gt; 0. The original
    ''' string is passed with the "Decimal" tag rather than a converted number.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Adds Promo_ID IN (values) from a caller-supplied list. An empty list adds nothing. Count is
    ''' read before any other check, so values must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria
            oCriteria = Me.DataQuery.NewQueryCriteria
            oCriteria.colname = "Promo_ID"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The null tests pass String.Empty as a placeholder value. They keep the same "Decimal" tag as
    ''' the other Promo_ID methods.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IsNull()
        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Promo_ID_IsNotNull()
        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match without the trailing flag. The EqualsNoCase variant below differs from this one
    ''' only by passing True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument. Plain Equals omits it, and that pattern repeats for every text column in this
    ''' class.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Promo_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Promo_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Promo_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Picks the operator from a code: "C" contains, "E" or empty equals, "SW" starts with, "EW"
    ''' ends with, "ENC" equals with the True flag. In Visual Basic, a Nothing string compares equal
    ''' to String.Empty, so a Nothing option takes the "E" branch. Any code not listed adds no
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Same static IN-list pattern as Promo_ID. The values are strings compared against the
    ''' Promo_Name_TX column, an empty list is ignored, and a Nothing list is not allowed.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria
            oCriteria = Me.DataQuery.NewQueryCriteria
            oCriteria.colname = "Promo_Name_TX"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The value is a placeholder; only the column and the null operator matter.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Promo_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Follows the same rules as SetWhere_Promo_ID_Equals. Blank, non-numeric or zero input such as
    ''' "0" adds nothing, and "7" becomes Decimal 7.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Zero passes here, and the string goes through unconverted with the "Decimal" tag, as in the
    ''' Promo_ID variant.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Store IDs arrive as strings in a static IN list. Non-numeric entries are not filtered out
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria
            oCriteria = Me.DataQuery.NewQueryCriteria
            oCriteria.colname = "Store_ID"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate both parse using the current culture, so the same text can be accepted or
    ''' read differently on machines with other regional settings. No TruncDate is set, unlike
    ''' SetWhere_Start_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' The two-argument overload always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Start_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Has three outcomes. If both strings parse, it adds Start_DT Between start and end. If only
    ''' StartValue parses (EndValue blank, Nothing or invalid), it adds equality on StartValue. If
    ''' StartValue is blank or invalid, it adds nothing even when EndValue is a valid date. IsDate
    ''' returns False for Nothing, so checking EndValue without a null test is harmless.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim) Then Return
        If IsDate(StartValue) And IsDate(EndValue) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Start_DT"
            DataQueryCriteria.value = CDate(StartValue)
            ' The bounds go in the order given, StartValue as value and EndValue as Endvalue.
            DataQueryCriteria.Endvalue = CDate(EndValue)
            DataQueryCriteria.op = GalriVik.DataqueryOps.Between
            DataQueryCriteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Start_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            DataQueryCriteria.TruncDate = TruncDateField
            ' Only this single-date branch sets DataType to "DateTime"; the Between branch above
            ' leaves it unset.
            DataQueryCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Behaves like the single-date branch of SetWhere_Start_DT_Range with TruncDateField True. The
    ''' difference is that it forces truncation rather than taking it as a parameter.
    ''' </summary>
    Public Sub SetWhere_Start_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Start_DT"
            DataQueryCriteria.value = CDate(value)
            DataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            DataQueryCriteria.TruncDate = True
            DataQueryCriteria.DataType = "DateTime"
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, so there is no parsing or blank check. The comparison is strictly greater, so
    ''' a row equal to value is excluded; the same holds for LessThan below.
    ''' </summary>
    Public Sub SetWhere_Start_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Start_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The value is a placeholder, and the "DateTime" tag matches the other Start_DT methods.
    ''' </summary>
    Public Sub SetWhere_Start_DT_IsNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Start_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same parsing and culture rules as SetWhere_Start_DT_Equals, applied to End_DT without
    ''' truncation.
    ''' </summary>
    Public Sub SetWhere_End_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("End_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, like the other two-argument range overloads.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_End_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Has the same three outcomes as the Start_DT range, applied to End_DT. For example, a valid
    ''' StartValue with EndValue "abc" adds End_DT equal to the parsed StartValue.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim) Then Return
        If IsDate(StartValue) And IsDate(EndValue) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "End_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.Endvalue = CDate(EndValue)
            DataQueryCriteria.op = GalriVik.DataqueryOps.Between
            DataQueryCriteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "End_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            DataQueryCriteria.TruncDate = TruncDateField
            DataQueryCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Truncated single-date equality on End_DT. DataType is set explicitly, as in the range's
    ''' single-date branch.
    ''' </summary>
    Public Sub SetWhere_End_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "End_DT"
            DataQueryCriteria.value = CDate(value)
            DataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            DataQueryCriteria.TruncDate = True
            DataQueryCriteria.DataType = "DateTime"
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Strictly after the given Date. SetWhere_CurrentPromotion builds a similar test against Now
    ''' inside its OR group.
    ''' </summary>
    Public Sub SetWhere_End_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_End_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adding this alongside SetWhere_CurrentPromotion repeats a test that already sits inside that
    ''' method's OR group.
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_End_DT_IsNotNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Promo_Type match, with blank input ignored. SetWhere_CurrentPromotion separately adds
    ''' Promo_Type &lt;&gt; "REGPRICE" when it is used.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Promo_Type_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Promo_Type_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Promo_Type_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Promo_Type_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Promo_Name_TX: "C", "E" or empty (Nothing included),
    ''' "SW", "EW" and "ENC". Any other code adds no filter.
    ''' </summary>
    Public Sub SetWhere_Promo_Type(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN list on Promo_Type. An empty list adds nothing, and a Nothing list is not allowed.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria
            oCriteria = Me.DataQuery.NewQueryCriteria
            oCriteria.colname = "Promo_Type"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Promo_Type_IsNull()
        m_DataQuery.AddCriteria("Promo_Type", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Promo_Type_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Type", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Any non-blank string is accepted; nothing limits it to "Y" or "N". Elsewhere in this class
    ''' the active test is written as "Y".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option-code dispatch as the other text columns, applied to Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN list on Activ_YN. Passing both "Y" and "N" matches either flag but still excludes
    ''' nulls.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria
            oCriteria = Me.DataQuery.NewQueryCriteria
            oCriteria.colname = "Activ_YN"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Store_Name_TX match, with whitespace-only input ignored and the value passed
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option-code dispatch as the other text columns: "C", "E" or empty, "SW", "EW"
    ''' and "ENC". An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN list on Store_Name_TX. An empty list is ignored, and a Nothing list is not
    ''' allowed.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria
            oCriteria = Me.DataQuery.NewQueryCriteria
            oCriteria.colname = "Store_Name_TX"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Mod_BY match. Like the other text filters, it skips Nothing and blank input.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option-code dispatch as the other text columns; a Nothing option behaves like
    ''' "E".
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN list on Mod_BY, following the same empty-list rule as the other IN methods.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria
            oCriteria = Me.DataQuery.NewQueryCriteria
            oCriteria.colname = "Mod_BY"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Parses with the current culture and adds Mod_DT equality with no truncation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three outcomes as the other date ranges: Between when both strings parse, equality on
    ''' StartValue when only it parses, and nothing when StartValue is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim) Then Return
        If IsDate(StartValue) And IsDate(EndValue) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Mod_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.Endvalue = CDate(EndValue)
            DataQueryCriteria.op = GalriVik.DataqueryOps.Between
            DataQueryCriteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Mod_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            DataQueryCriteria.TruncDate = TruncDateField
            DataQueryCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Truncated single-date equality on Mod_DT, with DataType set explicitly.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Mod_DT"
            DataQueryCriteria.value = CDate(value)
            DataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            DataQueryCriteria.TruncDate = True
            DataQueryCriteria.DataType = "DateTime"
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, so no parsing applies; the comparison is strict.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Creat_BY match, with blank input skipped and the value passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option-code dispatch as the other text columns; "ENC" is the only code that
    ''' reaches the last branch.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN list on Creat_BY, with the same empty-list and Nothing rules.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria
            oCriteria = Me.DataQuery.NewQueryCriteria
            oCriteria.colname = "Creat_BY"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Parses with the current culture and adds Creat_DT equality with no truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three outcomes as the other date ranges, applied to Creat_DT. Truncation follows
    ''' TruncDateField in both branches.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim) Then Return
        If IsDate(StartValue) And IsDate(EndValue) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Creat_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.Endvalue = CDate(EndValue)
            DataQueryCriteria.op = GalriVik.DataqueryOps.Between
            DataQueryCriteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Creat_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            DataQueryCriteria.TruncDate = TruncDateField
            DataQueryCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Truncated single-date equality on Creat_DT, with DataType set explicitly.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Creat_DT"
            DataQueryCriteria.value = CDate(value)
            DataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            DataQueryCriteria.TruncDate = True
            DataQueryCriteria.DataType = "DateTime"
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Strict comparison against a Date the caller supplies; there is no blank check.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Promo_Type_Name_TX match, with whitespace-only input ignored.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Promo_Type_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Promo_Type_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Promo_Type_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Promo_Type_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option-code dispatch as the other text columns: an empty or Nothing option
    ''' means "E", and an unlisted code adds no filter.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Promo_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN list on Promo_Type_Name_TX. Count is read first, so the list must exist, and an
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oCriteria As GalriVik.DataQueryCriteria
            oCriteria = Me.DataQuery.NewQueryCriteria
            oCriteria.colname = "Promo_Type_Name_TX"
            oCriteria.op = GalriVik.DataqueryOps.InQuery
            oCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The value is a placeholder; the null tests ignore it and use only the column and operator.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Promo_Type_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Promo_Type_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Type_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
