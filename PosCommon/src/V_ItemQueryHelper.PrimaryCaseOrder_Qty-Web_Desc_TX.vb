' Adds filter conditions on item columns to the shared m_DataQuery, and every call appends to that
' same query, so successive calls stack their conditions. Text columns get exact, contains,
' starts-with, ends-with and no-case equality helpers, and most of them also get a dispatcher that
' picks one of those from a short option code. Numeric helpers check the input with IsNumeric and
' silently ignore anything that fails. A Nothing, empty or whitespace-only value makes a value
' helper return without touching the query, while the null and not-null helpers take no input and
' always add their criteria.
Imports GalriVik

Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper

#Region "Where Helpers"

    ''' <summary>
    ''' Builds an InQuery criteria for PrimaryCaseOrder_Qty from the caller's strings. The values
    ''' argument must not be Nothing, because Count is read with no null check and would throw a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_PrimaryCaseOrder_Qty_IN_List(ByVal values As List(Of String))
        ' An empty list skips all the work, so no IN criteria with zero members is ever built
        ' here.
        If values.Count > 0 Then
            ' NewQueryCriteria is called through the DataQuery type rather than through
            ' m_DataQuery, and the result is held in a variable local to this call. That variable
            ' is then given the column name, the InQuery operator and the caller's list.
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "PrimaryCaseOrder_Qty"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no caller value: the value slot gets String.Empty, and the type tag Decimal matches
    ''' the tag the numeric helpers in this class use.
    ''' </summary>
    Public Sub SetWhere_PrimaryCaseOrder_Qty_IsNull()
        Me.m_DataQuery.AddCriteria("PrimaryCaseOrder_Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_PrimaryCaseOrder_Qty_IsNotNull()
        Me.m_DataQuery.AddCriteria("PrimaryCaseOrder_Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The blank check trims the value, but the untrimmed value is what gets passed on, so " A12 "
    ''' is matched with its spaces while "   " or Nothing adds nothing. OrElse matters here: with a
    ''' plain Or, value.Trim would run on Nothing and throw.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Differs from the Equals helper in its operator and in the trailing True argument, which
        ' the Contains, StartsWith, EndsWith and EqualsNoCase helpers all pass and plain Equals
        ' omits.
        Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Makes the same AddCriteria call as SetWhere_Web_Inventory_Item_ID_Equals except for the
        ' trailing True argument; that flag is the only thing that separates the two.
        Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Maps QueryOption to one operator: C gives contains, E or empty gives plain exact match, SW
    ''' gives starts-with, EW gives ends-with and ENC gives the True-flagged equality. The tests run
    ''' in that order, and each matching branch returns, so one call adds at most one criteria. Any
    ''' other code, such as "X", returns having added nothing.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.CONTAINS, True)
            Return
        End If
        ' VB's = operator treats Nothing as equal to String.Empty, so a Nothing QueryOption also
        ' lands here. For example, ("A12", Nothing) adds a plain exact match on "A12".
        If QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals)
            Return
        End If
        If QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Startswith, True)
            Return
        End If
        If QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.EndsWith, True)
            Return
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same list pattern as the PrimaryCaseOrder_Qty helper, but on Web_Inventory_Item_ID.
    ''' An empty list does nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "Web_Inventory_Item_ID"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Because the null and not-null helpers have no input guard, each call adds a criteria
    ''' unconditionally, unlike the value helpers, which can return early.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Applies the trimmed-blank guard and passes the value untouched to an exact match on
    ''' Website_Title_TX, with no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Searches Website_Title_TX for the value anywhere in the text. An input like "  " returns
    ''' early, so no contains test on a blank substring is ever added.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    Public Sub SetWhere_Website_Title_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Website_Title_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Use this rather than the Equals helper when the True flag is wanted, or call the dispatcher
    ''' with "ENC".
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option codes as the other dispatchers, but on Website_Title_TX. For example,
    ''' ("Shoe", "EW") adds an ends-with criteria with the True flag, ("Shoe", "") adds a plain
    ''' exact match, and a blank value returns before any option is looked at.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.CONTAINS, True)
            Return
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals)
            Return
        End If
        If QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.Startswith, True)
            Return
        End If
        If QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.EndsWith, True)
            Return
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds a criteria object for Website_Title_TX with the InQuery operator, and does so only
    ''' when the list holds at least one entry.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "Website_Title_TX"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Uses the String type tag because Website_Title_TX is a text column; the numeric columns pass
    ''' Decimal in the same position.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Website_Title_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Website_Title_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Website_Title_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Matches Website_Handle_TX exactly. Whitespace inside the value is preserved, so "red shoe"
    ''' must match including its space.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Adds a True-flagged starts-with test on Website_Handle_TX; a value such as "red" would be
    ''' passed on as "red".
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches for Website_Handle_TX. Because C is tested first and every branch returns, a code
    ''' never reaches two branches; an unknown code like "SWX" matches none of them and adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.CONTAINS, True)
            Return
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals)
            Return
        End If
        If QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.Startswith, True)
            Return
        End If
        If QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.EndsWith, True)
            Return
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Only assembles a criteria for Website_Handle_TX when values has entries. It reads Count
    ''' directly, so callers must pass a list, even an empty one, rather than Nothing.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "Website_Handle_TX"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Website_Handle_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Website_Handle_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Website_Handle_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Matches Shipping_Weight_NR exactly after two checks: the input must pass IsNumeric, and it
    ''' must not convert to zero. So "2.5" adds a Decimal 2.5 criteria, while "0", "0.00" and "abc"
    ''' add nothing, so zero weight cannot be filtered for through this helper.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' AndAlso keeps CDbl from running on input that fails IsNumeric, where the conversion
        ' would throw an InvalidCastException.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Shipping_Weight_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals helper there is no zero check, so "0" adds a greater-than-zero criteria.
    ''' The raw string is passed rather than a CDec result, still under the Decimal type tag.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Shipping_Weight_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The InQuery list stays a list of strings even though Shipping_Weight_NR is numeric; no
    ''' IsNumeric check is applied to its entries.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "Shipping_Weight_NR"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Tags the criteria Decimal, consistent with the other Shipping_Weight_NR helpers.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Shipping_Weight_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Shipping_Weight_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Shipping_Weight_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Uses the same zero-skipping exact match as the other numeric columns. For example, "15" adds
    ''' Ref_Web_Template_ID equal to Decimal 15, while "0" or "" returns without adding anything.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Template_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ref_Web_Template_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A value of "-1" passes IsNumeric and is sent as a string, giving a greater-than test against
    ''' -1.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Template_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ref_Web_Template_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criteria for Ref_Web_Template_ID from raw strings, with no numeric check
    ''' on the entries.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Template_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "Ref_Web_Template_ID"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Web_Template_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Web_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Web_Template_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Web_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Follows the numeric Equals pattern on Ship_Length_NR. The value is converted twice, by CDbl
    ''' for the zero test and by CDec for the value actually passed on.
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ship_Length_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any value IsNumeric approves, including zero and negatives, and passes the original
    ''' text on.
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ship_Length_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Ship_Length_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "Ship_Length_NR"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ship_Length_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Ship_Length_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ship_Length_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ship_Length_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' For Ship_Width_NR, "12" adds Decimal 12, while "0" adds nothing because CDbl("0") is 0.
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ship_Width_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The greater-than test on Ship_Width_NR keeps the caller's text as the value rather than a
    ''' converted number.
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ship_Width_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Ship_Width_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "Ship_Width_NR"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ship_Width_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Ship_Width_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ship_Width_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ship_Width_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Matches Ship_Height_NR exactly; non-numeric text and zero are both silently ignored, with no
    ''' exception and no criteria.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ship_Height_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The blank guard runs before IsNumeric, so Nothing never reaches IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ship_Height_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Ship_Height_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "Ship_Height_NR"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ship_Height_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Ship_Height_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ship_Height_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ship_Height_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds a plain exact match on SEO_Title_TX without the trailing flag; use EqualsNoCase or the
    ''' "ENC" code for the flagged form.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_SEO_Title_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Adds a flagged starts-with test on SEO_Title_TX; for example, "Best" is passed on exactly as
    ''' typed.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_SEO_Title_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_SEO_Title_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches for SEO_Title_TX. Option codes are compared as whole strings, so "C " with a
    ''' trailing space matches no branch and nothing is added.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.CONTAINS, True)
            Return
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals)
            Return
        End If
        If QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Startswith, True)
            Return
        End If
        If QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.EndsWith, True)
            Return
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds the InQuery criteria for SEO_Title_TX only when there are entries; a Nothing list
    ''' throws on Count.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "SEO_Title_TX"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Like the other null helpers, this adds its criteria on every call and carries String.Empty
    ''' as the value.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_IsNull()
        Me.m_DataQuery.AddCriteria("SEO_Title_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SEO_Title_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("SEO_Title_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Applies the exact-match pattern to SEO_Desc_TX; the guard and the untrimmed pass-through
    ''' work as in the other text helpers.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' A contains test on SEO_Desc_TX with the True flag; the value is not trimmed, so " sale" with
    ''' a leading space is searched for with that space.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    Public Sub SetWhere_SEO_Desc_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_SEO_Desc_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_SEO_Desc_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches for SEO_Desc_TX. For example, ("sale", "C") adds a flagged contains test, and
    ''' ("sale", "E") adds a plain exact match.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
            Return
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals)
            Return
        End If
        If QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Startswith, True)
            Return
        End If
        If QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            Return
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criteria object for SEO_Desc_TX from the caller's strings whenever the
    ''' list is non-empty.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria

            criteria2.colname = "SEO_Desc_TX"
            criteria2.op = DataqueryOps.InQuery
            criteria2.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_SEO_Desc_TX_IsNull()
        Me.m_DataQuery.AddCriteria("SEO_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SEO_Desc_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("SEO_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Applies the guarded exact match to Web_Desc_TX, with no trailing flag, so it differs from
    ''' EqualsNoCase below only by that argument.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Adds a True-flagged contains test on Web_Desc_TX, but only after the value passes the blank
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    Public Sub SetWhere_Web_Desc_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Web_Desc_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Passes the same column, value, type tag and operator as the Equals helper above; only the
    ''' added True argument differs.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Me.m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
#End Region

End Class
