''' <summary>
''' Builds filter conditions for a query over sale detail rows by turning caller-supplied strings,
''' dates and lists into criteria on the inherited m_DataQuery object. Each public SetWhere_ method
''' targets one column and one comparison. Numeric and date inputs arrive as strings and must pass
''' IsNumeric or IsDate first, so blank or unparseable input adds no condition. Each criterion is
''' tagged "Decimal", "String" or "DateTime", and every text column also has a dispatcher that picks
''' its comparison from a short option code. Nothing here removes an earlier criterion, so callers
''' build a filter by calling several setters before the query runs.
''' </summary>
Public Class V_HousePymtSaleDtlQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Methods: Equals"

    ''' <summary>
    ''' Adds Unit_Price_NR &lt; value when value is non-blank and IsNumeric accepts it. Zero is
    ''' allowed, unlike the Equals setters. The raw string goes to AddCriteria, not a converted
    ''' Decimal, so "9.99" is handed over as the text "9.99" under the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_LessThan(ByVal value As String)
        ' AndAlso short-circuits left to right. The Nothing test must come first so value.Trim is
        ' never called on Nothing, and IsNumeric only sees a string that is not blank. A value of
        ' "   " stops at the Trim check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", GalriVik.DataqueryOps.LessThan)
        End If
    End Sub
#End Region

#Region "Methods: Equals(value)"


    ''' <summary>
    ''' Adds Sale_Dtl_ID = value for a numeric, non-zero string. Zero means "no filter": "0" and
    ''' "0.00" both give CDbl 0 and add nothing, so this setter cannot select rows whose ID is zero.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        ' CDbl runs only after IsNumeric has passed, so text such as "abc" is dropped rather than
        ' throwing. A value like "12" passes every test, and "  " stops at the Trim check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Unlike the GreaterThan setters, the value is converted with CDec before it is
            ' stored, so "0012" reaches the query as the Decimal 12.
            m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Adds Sale_Dtl_ID &gt; value. There is no non-zero test here, so "0" yields Sale_Dtl_ID &gt;
    ''' 0, an input the Equals setter would have ignored. The string is passed without conversion.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion from a list of strings. An empty list creates nothing. The items are
    ''' not run through IsNumeric, trimmed or de-duplicated here, so the list content is exactly
    ''' what reaches StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' values.Count is read without a Nothing test, so callers must pass a list object, even an
        ' empty one.
        If values.Count > 0 Then
            ' This path takes a criteria object from DataQuery.NewQueryCriteria and fills its
            ' fields, instead of calling AddCriteria. No data type string is assigned on this
            ' path.
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Sale_Dtl_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Sale_Dtl_ID null test. No caller value is involved, so String.Empty fills the value
    ''' argument of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' There is no validation step, so every call reaches AddCriteria with the IsNotNull operator
    ''' and the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Sale_ID, using the same gate as the other numeric Equals setters. Nothing,
    ''' blank, non-numeric and zero inputs are dropped; "345" becomes the Decimal 345.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Sale_ID &gt; value. The guard omits the zero test, so "0" produces a real criterion here.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Sale_ID IN (...) from the caller's strings. A list with zero items skips the creation of the
    ''' criteria object entirely.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Sale_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' The null and not-null tests for Sale_ID use the "Decimal" tag, matching the numeric setters
    ''' above, and take no argument.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Item_ID. Emptiness is judged on the trimmed string, but IsNumeric and CDec get
    ''' the original one, so " 7 " passes with its spaces and is converted to 7.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Item_ID &gt; value, passed as the original string. A negative such as "-1" passes IsNumeric
    ''' and is accepted.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Item_ID IN list. The items are placed in StaticInValues as strings, without conversion to
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Item_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Sku_TX. Only Nothing and whitespace-only text are rejected. The value is not
    ''' trimmed before it is stored, so " AB12" keeps its leading space. This is the only Sku_TX
    ''' text comparison that calls AddCriteria without the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Sku_TX. The fifth AddCriteria argument is True, as it is for StartsWith,
    ''' EndsWith and EqualsNoCase; plain Equals leaves it out. No wildcard characters are added to
    ''' the value here.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith match on Sku_TX. With "AB", rows whose Sku_TX begins with AB are meant. It passes
    ''' the same True flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith match on Sku_TX, the mirror of StartsWith, also passing the True flag.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Sku_TX with the True flag. The operator is still _Equals, so that flag is the
    ''' only difference from SetWhere_Sku_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the Sku_TX comparison from the code in QueryOption: "C" is Contains, "E" or empty is
    ''' plain Equals, "SW" is StartsWith, "EW" is EndsWith, and "ENC" is Equals with the True flag.
    ''' Any other code, such as "X", falls through every branch and adds nothing. VB treats a
    ''' Nothing string as equal to String.Empty, so a Nothing QueryOption takes the plain Equals
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the option is examined, so a blank value adds nothing
        ' whatever option is given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Sku_TX IN list. Text items go into StaticInValues without the emptiness check the
    ''' single-value setters apply, so an empty string inside the list is kept.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Sku_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Sku_TX, tagged "String" like the other Sku_TX setters.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IsNull()
        m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sku_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Name_TX. A value made only of spaces is ignored, but "Widget " with a
    ''' trailing blank is passed exactly as typed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Name_TX with the True flag. The caller supplies only the fragment, such as
    ''' "dget"; no pattern characters are added here.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Name_TX; for example, "Wid" targets names that begin with those letters.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Name_TX with the True flag; "get" targets names ending in those letters.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Name_TX equality with the True flag. This is the variant that the "ENC" code of
    ''' SetWhere_Name_TX maps to.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-driven Name_TX filter with the same code table as SetWhere_Sku_TX. With value "Wid"
    ''' and option "SW", only the StartsWith branch runs. Codes are compared with =, so their case
    ''' handling follows the project's Option Compare setting.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Name_TX IN list. Nothing is created when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Name_TX; there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Qty_Sold_NR. A quantity of "0" is dropped by the non-zero test, and "3" is
    ''' stored as the Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Qty_Sold_NR &gt; value. Unlike Equals, "0" is kept, so calling this with "0" selects
    ''' positive quantities.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Qty_Sold_NR IN list built from strings; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Qty_Sold_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Qty_Sold_NR, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Unit_Price_NR. "4.25" becomes 4.25D through CDec. "0" and "0.0" are dropped,
    ''' because CDbl of either is 0.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Unit_Price_NR &gt; value, paired with the LessThan setter at the top of the class. Calling
    ''' both adds two separate criteria, one for each bound.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Unit_Price_NR IN list. The prices in the list stay as strings; their format is the caller's
    ''' responsibility.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Unit_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Unit_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Tax_YN. Like every "String" column in this class, it has the full set of text
    ''' setters, including Contains, StartsWith and EndsWith.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Tax_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith match on Tax_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith match on Tax_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Tax_YN equality with the True flag, the "ENC" variant.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Tax_YN filtered by option code. "E" and "ENC" both compare with _Equals and differ only in
    ''' the True flag. A blank value adds nothing before the code is even read.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Tax_YN IN list. The single-letter values are passed untouched, so their case and spacing
    ''' must already match what the query expects.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Tax_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Percent_NR equality. "0" is dropped by the non-zero test, so a zero percentage cannot be
    ''' selected through this setter. "7.5" becomes 7.5D.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Percent_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Percent_NR &gt; value. "0" is kept here and yields a strictly-greater test.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Percent_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Percent_NR IN list; the zero filtering of the Equals setter does not apply to list items.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Percent_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Percent_NR.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_IsNull()
        m_DataQuery.AddCriteria("Percent_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Percent_NR_IsNotNull()
        m_DataQuery.AddCriteria("Percent_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Scan_TX without the True flag. Whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Scan_TX with the True flag; the fragment is passed as typed.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Scan_TX. With "0123", the criterion targets values that begin with those
    ''' characters, as text rather than as a number.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Scan_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Scan_TX equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Scan_TX filtered by option code, with the same table as the other text dispatchers. A code
    ''' with extra spaces, such as "C ", matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Scan_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Scan_TX IN list; items are not trimmed.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Scan_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Scan_TX.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IsNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Scan_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Ref_Sale_Dtl_CD. The value is a string even though the name suggests a code,
    ''' so no numeric check is made; "A-01" is accepted as is.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Ref_Sale_Dtl_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Ref_Sale_Dtl_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Ref_Sale_Dtl_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Sale_Dtl_CD equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Sale_Dtl_CD filtered by option code. With option "EW" and value "01", only the EndsWith
    ''' branch adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Ref_Sale_Dtl_CD IN list, skipped when the list has no items.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Ref_Sale_Dtl_CD"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ref_Sale_Dtl_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on ERRCRCT_YN. The value is passed untrimmed once the blank check passes.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on ERRCRCT_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on ERRCRCT_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on ERRCRCT_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' ERRCRCT_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' ERRCRCT_YN filtered by option code. A Nothing option is treated as empty by VB string
    ''' comparison and gives plain Equals.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' ERRCRCT_YN IN list.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "ERRCRCT_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on ERRCRCT_YN.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_IsNull()
        m_DataQuery.AddCriteria("ERRCRCT_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ERRCRCT_YN_IsNotNull()
        m_DataQuery.AddCriteria("ERRCRCT_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Calc_Qty_Sold. The same numeric gate applies: "2.0" becomes 2D, while "0" and
    ''' "abc" add nothing.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Calc_Qty_Sold", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Calc_Qty_Sold &gt; value, with the original string passed on.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Calc_Qty_Sold", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Calc_Qty_Sold IN list; the items are not converted.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Calc_Qty_Sold"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Calc_Qty_Sold.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_IsNull()
        m_DataQuery.AddCriteria("Calc_Qty_Sold", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Calc_Qty_Sold_IsNotNull()
        m_DataQuery.AddCriteria("Calc_Qty_Sold", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Sale_Dtl_DT. IsDate must accept the text before CDate converts it, so
    ''' unparseable text adds nothing rather than throwing. This goes through AddCriteria without
    ''' setting TruncDate, unlike SetWhere_Sale_Dtl_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form that forwards to the three-argument overload with TruncDateField set to
    ''' True, so callers who do not choose get truncation.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Adds a Sale_Dtl_DT criterion from a start and an optional end. With a blank start nothing is
    ''' added, even if the end is a valid date. When both parse, a Between criterion holds start in
    ''' value and end in Endvalue. When only the start parses, for instance because the end is empty
    ''' or Nothing, it falls back to equality on the start date. TruncDateField is copied into
    ''' TruncDate in both branches.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing, so a missing EndValue routes to the ElseIf branch
            ' instead of failing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The With block works directly on the object returned by
                ' m_DataQuery.NewQueryCriteria and keeps no local reference to it.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_Dtl_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' Start and end are stored in the order given; nothing here swaps them if the
                    ' end is earlier.
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_Dtl_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' This branch sets DataType to "DateTime" explicitly, as the DateTrunc setter
                    ' does. The Between branch above assigns no DataType.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Sale_Dtl_DT with TruncDate forced to True and DataType "DateTime". It builds the
    ''' same criterion the Range overloads build when only a start date is valid and truncation is
    ''' on.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Sale_Dtl_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Sale_Dtl_DT &gt; value. The parameter is typed Date, so there is no string parsing or blank
    ''' check, and every call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Sale_Dtl_DT &lt; value, also typed Date. Calling both GreaterThan and LessThan adds two
    ''' separate criteria, not one Between.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Null test on Sale_Dtl_DT, tagged "DateTime".
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on POS_Sale_Dtl_ID. Non-numeric or zero input is skipped, and "88" is converted to
    ''' 88D.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' POS_Sale_Dtl_ID &gt; value; zero is a valid bound here.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' POS_Sale_Dtl_ID IN list from strings.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "POS_Sale_Dtl_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on POS_Sale_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Old_Price_NR. A zero price is treated as "no filter", so "0.00" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Old_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Old_Price_NR &gt; value; "0.00" is accepted and gives a strictly-positive test.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Old_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Old_Price_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Old_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Old_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Old_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Parent_POS_Sale_Dtl_ID, with the non-zero gate. To find rows with no parent
    ''' value, use the IsNull setter below, since zero is dropped here.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Parent_POS_Sale_Dtl_ID &gt; value, passed as the original string.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Parent_POS_Sale_Dtl_ID IN list.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Parent_POS_Sale_Dtl_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Parent_POS_Sale_Dtl_ID. It needs no value, which makes it the route to select
    ''' missing parents.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Return_ID. "15" gives 15D; blank, "0" and text are ignored.
    ''' </summary>
    Public Sub SetWhere_Return_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Return_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Return_ID &gt; value; "0" is kept here.
    ''' </summary>
    Public Sub SetWhere_Return_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Return_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Return_ID IN list, skipped when empty.
    ''' </summary>
    Public Sub SetWhere_Return_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Return_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null and not-null tests on Return_ID take no input.
    ''' </summary>
    Public Sub SetWhere_Return_ID_IsNull()
        m_DataQuery.AddCriteria("Return_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Return_ID_IsNotNull()
        m_DataQuery.AddCriteria("Return_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on POS_Discountable_YN without the True flag.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on POS_Discountable_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on POS_Discountable_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on POS_Discountable_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' POS_Discountable_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' POS_Discountable_YN filtered by option code. "ENC" selects Equals with the True flag, while
    ''' "E" selects it without.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' POS_Discountable_YN IN list.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "POS_Discountable_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Food_Stamps_YN; a whitespace-only value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Food_Stamps_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Food_Stamps_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Food_Stamps_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Food_Stamps_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Food_Stamps_YN filtered by option code, using the same code table as every other text
    ''' dispatcher in this class.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Food_Stamps_YN IN list.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Food_Stamps_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Dept_ID. "5" becomes 5D; zero, blank and non-numeric input are ignored.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Dept_ID &gt; value, passed as a string under the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Dept_ID IN list. This is the way to select several departments in one criterion.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Dept_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Category_ID, with the shared numeric and non-zero checks.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Category_ID &gt; value.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Category_ID IN list; the items are strings, not converted.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Category_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Sub_Category_ID. "0" is dropped, so zero cannot be matched through this setter.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Sub_Category_ID &gt; value.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Sub_Category_ID IN list.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Sub_Category_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Cost_NR. "1.999" is converted exactly by CDec to 1.999D; rounding is left to the
    ''' query side.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Cost_NR &gt; value, with the original string passed on.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Cost_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Cost_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Reg_Sell_Price_NR, gated by IsNumeric and the non-zero test.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Reg_Sell_Price_NR &gt; value; "0" is accepted.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Reg_Sell_Price_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Reg_Sell_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Reg_Sell_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Sell_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on POS_Sale_NR. "1001" becomes 1001D.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' POS_Sale_NR &gt; value.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' POS_Sale_NR IN list.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "POS_Sale_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on POS_Sale_NR.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Dol_Sold_NR. A zero amount is treated as "no filter" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Dol_Sold_NR &gt; value. "0" here selects rows with a positive amount.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Dol_Sold_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Dol_Sold_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Dol_Sold_NR.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Account_Tx. The value is text, so leading zeros in "00123" are kept.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Account_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Account_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Account_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Account_Tx equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Account_Tx filtered by option code. An unrecognised code is dropped without any signal to
    ''' the caller.
    ''' </summary>
    Public Sub SetWhere_Account_Tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Account_Tx IN list.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Account_Tx"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Account_Tx.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IsNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Account_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Creat_BY, without trimming; "abc " and "abc" are different values here.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Creat_BY equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Creat_BY filtered by option code, with the same branches as SetWhere_Sku_TX.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub


    ''' <summary>
    ''' Creat_BY IN list.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Creat_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Creat_DT after IsDate validation, without truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument Creat_DT overload with truncation on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Creat_DT range with the same rules as SetWhere_Sale_Dtl_DT_Range: a blank start adds
    ''' nothing, two valid dates give Between, and a valid start with an invalid end gives equality
    ''' on the start.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both strings must pass IsDate for the Between branch; one failure moves the decision
            ' to the ElseIf branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creat_DT equality with TruncDate always True, for matching by date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Creat_DT &gt; value, typed Date and not validated.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Creat_DT &lt; value, typed Date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Mod_BY; whitespace-only input is ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Mod_BY equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Mod_BY filtered by option code.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub


    ''' <summary>
    ''' Mod_BY IN list.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Mod_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Mod_DT after IsDate validation, without truncation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the Mod_DT range overload with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mod_DT range. Between is used when both ends parse, equality on the start when only the
    ''' start parses, and nothing is added when the start is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' The Between operator carries both bounds in one criterion, through value and
                    ' Endvalue.
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mod_DT equality with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Mod_DT &gt; value, typed Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Mod_DT &lt; value, typed Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Activ_YN without the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Activ_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Activ_YN filtered by option code. With value "Y" and option "E", the plain Equals branch
    ''' adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub


    ''' <summary>
    ''' Activ_YN IN list.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Activ_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Store_ID. A zero store ID is ignored, so no store filter is added for "0".
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Store_ID &gt; value.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Store_ID IN list, the route for several stores at once.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Store_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Ext_Price_NR, with the numeric and non-zero gate.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ext_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Ext_Price_NR &gt; value, with the raw string passed.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Ext_Price_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Ext_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ext_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Ref_Price_CD without the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Ref_Price_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Ref_Price_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Ref_Price_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Price_CD equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Price_CD filtered by option code.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Ref_Price_CD IN list.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Ref_Price_CD"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ref_Price_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Price_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Trans_DT after IsDate validation. Without truncation, any time part in the
    ''' parsed value takes part in the comparison.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the Trans_DT range overload with truncation on.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Trans_DT range. A blank start adds nothing, two valid dates give Between, and a valid start
    ''' alone gives equality on that start.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Trans_DT equality with TruncDate always True and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Trans_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Trans_DT &gt; value, typed Date.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Trans_DT &lt; value, typed Date.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Null test on Trans_DT.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Void_YN without the True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Void_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Void_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Void_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Void_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Void_YN filtered by option code. Only the five listed codes, plus an empty or Nothing code,
    ''' add a criterion.
    ''' </summary>
    Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Void_YN IN list.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Void_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Void_YN_IsNotNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Cust_ID. "0" and blank input add nothing, so this setter alone cannot pick rows
    ''' whose customer ID is zero.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Cust_ID &gt; value.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Cust_ID IN list.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Cust_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Cust_ID. It needs no value, so it is the setter for rows without a customer.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Payment_Dtls_NR, with the same numeric and non-zero gate as every other Decimal
    ''' Equals setter.
    ''' </summary>
    Public Sub SetWhere_Payment_Dtls_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Payment_Dtls_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Payment_Dtls_NR &gt; value; "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Payment_Dtls_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Payment_Dtls_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Payment_Dtls_NR IN list, skipped when empty.
    ''' </summary>
    Public Sub SetWhere_Payment_Dtls_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim va As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With va
                .colname = "Payment_Dtls_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Payment_Dtls_NR.
    ''' </summary>
    Public Sub SetWhere_Payment_Dtls_NR_IsNull()
        m_DataQuery.AddCriteria("Payment_Dtls_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Payment_Dtls_NR; like every null setter, it reaches AddCriteria on each
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Payment_Dtls_NR_IsNotNull()
        m_DataQuery.AddCriteria("Payment_Dtls_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


#End Region


End Class
