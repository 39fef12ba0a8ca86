''' <summary>
''' Builds up the filter for a query one condition at a time, with one public method per column and
''' comparison, and each method appends a criterion to the data query object inherited from
''' GalriVik.BaseQueryHelper. Numeric columns are filtered as "Decimal", text columns as "String"
''' and the two date columns as "DateTime". String input is checked (blank, IsNumeric, IsDate) and
''' quietly ignored when it fails, so callers can pass raw form text without checking it first.
''' Criteria build up: calling several setters, or the same one twice, adds each condition to the
''' same query, and no method here removes or resets them. No method in this class runs the query.
''' </summary>
Public Class V_AuditRemovedItemsReportQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' queryhelper instance to query the V_AuditRemovedItemsReport
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Adds an equality test on Item_ID only when value is non-blank, numeric and nonzero, so "0"
    ''' or "0.00" adds nothing and leaves this column unfiltered. The string goes through CDec
    ''' before it is handed on, so the criterion carries a Decimal. A numeric string beyond Decimal
    ''' range, such as "1E30", passes IsNumeric and CDbl but makes CDec throw an OverflowException.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' value.Trim runs only after the Nothing test because AndAlso short-circuits; putting the
        ' Trim test first would throw on Nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the equality method, zero and negatives pass the guard, so "0" yields an Item_ID
    ''' greater-than-zero condition.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            ' The raw string, not a converted number, is passed to AddCriteria here, with
            ' "Decimal" naming the column type.
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' values must not be Nothing, since Count is read without a check; an empty list returns
    ''' without touching the query.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            ' The criterion comes from NewQueryCriteria on the DataQuery property and is then
            ' filled in field by field; this method makes no AddCriteria call.
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Item_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list becomes the set of allowed values as it stands; its entries are
            ' strings and are not checked with IsNumeric, even though the column is numeric.
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and adds the condition on every call, so two calls add two identical
    ''' conditions.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Calling both this and SetWhere_Item_ID_IsNull on one helper adds both conditions; nothing
    ''' here detects the clash.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same guard as the Item_ID equality filter: "", "abc" or "0" are ignored, while "42" becomes
    ''' the Decimal 42 compared against Sale_ID.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any IsNumeric string gets through, including negatives, so "-5" adds Sale_ID greater than
    ''' "-5".
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' A list such as {"10","11"} limits Sale_ID to those two values; an empty list adds nothing,
    ''' and a Nothing list throws when Count is read.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Sale_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' There is no guard because there is no input to check; the condition is added
    ''' unconditionally.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_ID_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text filters skip Nothing, empty and whitespace-only input, but the untrimmed value is what
    ''' gets passed on, so " AB1 " is compared with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes a trailing True to AddCriteria, which the plain equality call leaves out; value goes
    ''' through exactly as typed.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the other text filters; only the operator differs, with the trailing True as
    ''' in the Contains call.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' A value that is only spaces is treated as blank and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Sku_TX_Equals only by the trailing True passed to AddCriteria; the
    ''' operator is the same _Equals.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" contains, "E" equals, "SW" starts with, "EW" ends
    ''' with, "ENC" equals with the trailing True. Any code outside these five adds nothing, and a
    ''' blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is ignored; entries are passed as they are, without the blank check that the
    ''' single-value Sku_TX methods apply.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Sku_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Added on every call with no check; useful for rows where Sku_TX has no value at all, which
    ''' the blank-skipping text methods cannot select.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional; each call appends one more non-null condition.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Register numbers follow the numeric equality pattern: nonzero IsNumeric text becomes a
    ''' Decimal, so "3" filters on 3 and "0" is dropped.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The value goes on as the original string, so " 7 " is forwarded with its spaces after
    ''' passing IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Read the Count only on a non-Nothing list; an empty one leaves Reg_Num_NR unfiltered.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Reg_Num_NR"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an is-null condition with no input to check.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is rejected along with blank and non-numeric text; "1001" becomes the Decimal 1001 for
    ''' POS_Sale_NR.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes, so "0" selects POS_Sale_NR values above zero.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Strings from the list are used without numeric checks; an empty list does nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "POS_Sale_NR"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional is-null condition on POS_Sale_NR.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Blank or whitespace input is ignored; otherwise Name_TX must equal value exactly as passed,
    ''' surrounding spaces included.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A value of "bolt" adds a contains test for that text, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The starts-with test receives value untrimmed, so a leading space becomes part of the
    ''' prefix.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with test with the trailing True, guarded like the other text filters.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same _Equals operator as SetWhere_Name_TX_Equals; only the extra True differs.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' "SW" with "Wid" adds a starts-with test on Name_TX; "E", "" or Nothing add a plain equality;
    ''' an unknown code adds nothing, so a misspelled option removes the filter without any error.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is skipped; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Name_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an is-null condition on Name_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Description equality; blank input is skipped and non-blank input is compared as given.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test on Desc_TX using the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with test; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with test; "Nothing" and "" are both treated as no filter.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality that passes the trailing True to AddCriteria, unlike SetWhere_Desc_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The codes are compared exactly, so " C" with a leading space matches no branch and adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is used as given; its entries are not trimmed or checked for blanks.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Desc_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional is-null condition on Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Desc_TX_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Because zero is rejected, a zero price cannot be matched through this method; "12.50"
    ''' becomes the Decimal 12.5 and "0.00" is dropped.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" passes, giving Unit_Price_NR greater than "0"; the value travels as the original text.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Price strings in the list are forwarded unchecked; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Unit_Price_NR"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an is-null condition on Unit_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Price_NR_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' IsDate and CDate parse with the current culture's date formats, so the same text can mean
    ''' different days on differently configured machines. The comparison uses the full DateTime,
    ''' with no truncation requested, unlike SetWhere_Trans_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsDate(value) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Calls the three-argument overload with TruncDateField set to True, so this form always asks
    ''' for date truncation.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue decides everything: if it is blank or does not parse, nothing is added, even when
    ''' EndValue is a valid date. When both parse, a Between criterion spans them; when only the
    ''' start parses, for example with an empty EndValue, the method falls back to an equality on
    ''' the start.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' IsDate(Nothing) returns False, so a Nothing EndValue takes the ElseIf branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                'if both are dates then build a between clause 
                Dim newCriteria As GalriVik.DataQueryCriteria = _
                                    Me.m_DataQuery.NewQueryCriteria

                ' The Between criterion is built on an object from NewQueryCriteria; unlike the
                ' single-date branch, DataType is not assigned here.
                newCriteria.colname = "Trans_DT"
                newCriteria.value = CDate(StartValue)
                newCriteria.Endvalue = CDate(EndValue)
                newCriteria.op = GalriVik.DataqueryOps.Between
                ' TruncDate follows the caller's flag here, whereas SetWhere_Trans_DT_DateTrunc
                ' always sets it to True.
                newCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                'if only one is a date then use an equals to match on days 
                Dim newCriteria2 As GalriVik.DataQueryCriteria = _
                                    Me.m_DataQuery.NewQueryCriteria
                ' This fallback equality mirrors SetWhere_Trans_DT_DateTrunc, except that
                ' truncation follows TruncDateField instead of always being on.
                newCriteria2.colname = "Trans_DT"
                newCriteria2.value = (CDate(StartValue))
                newCriteria2.op = GalriVik.DataqueryOps._Equals
                newCriteria2.TruncDate = TruncDateField
                newCriteria2.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blank or unparsable text adds nothing. Building the criterion through NewQueryCriteria lets
    ''' TruncDate be set, a field that the AddCriteria calls in this class never supply.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        'truncates the time from the database date value and performs an equal to compare. 

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsDate(value) Then
            'add the query criteria 

            Dim newCriteria As GalriVik.DataQueryCriteria = _
                        Me.m_DataQuery.NewQueryCriteria

            newCriteria.colname = "Trans_DT"
            newCriteria.value = CDate(value)
            newCriteria.op = GalriVik.DataqueryOps._Equals
            ' Always True, whatever the input, so any time of day in value or in the column does
            ' not affect the match.
            newCriteria.TruncDate = True
            newCriteria.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' value is typed Date, so no parsing or blank check happens and every call adds a condition; a
    ''' Date left as Nothing arrives as Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As Date)
        'add the query criteria (changed value to type date 
        Me.m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Together with SetWhere_Trans_DT_GreaterThan, this bounds both ends. No truncation is
    ''' requested, so the time of day in value counts.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As Date)
        'add the query criteria (changed value to DateTime) 
        Me.m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds an is-null condition on Trans_DT on every call.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' User_ID equality: "15" becomes the Decimal 15, while "", "x" and "0" add nothing.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Negative and zero strings pass; the value is forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("User_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' An empty list is ignored; entries are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "User_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional is-null condition on User_ID.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_User_ID_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Users_UserID is filtered separately from User_ID; setting one does not set the other. Zero
    ''' or non-numeric text is ignored.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards the IsNumeric string as typed, so "2.0" and "2" are passed differently.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Limits Users_UserID to the listed strings; an empty list does nothing.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Users_UserID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an is-null condition on Users_UserID.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Users_UserID_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' username equality; whitespace-only input is skipped, and other input is compared as given.
    ''' </summary>
    Public Sub SetWhere_username_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the trailing True; "adm" matches any username containing that text under
    ''' the operator's rules.
    ''' </summary>
    Public Sub SetWhere_username_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with test; the untrimmed value is the prefix.
    ''' </summary>
    Public Sub SetWhere_username_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with test, skipped on blank input.
    ''' </summary>
    Public Sub SetWhere_username_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_username_Equals only by the True flag.
    ''' </summary>
    Public Sub SetWhere_username_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A non-blank value with option "EW" adds an ends-with test; a blank value adds nothing,
    ''' whatever the option.
    ''' </summary>
    Public Sub SetWhere_username(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("username", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws when Count is read; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_username_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "username"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional is-null condition on username.
    ''' </summary>
    Public Sub SetWhere_username_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("username", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_username_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("username", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Cust_ID equality with the nonzero rule, so a zero customer ID cannot be selected here;
    ''' SetWhere_Cust_ID_IsNull covers missing IDs.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" gives Cust_ID greater than "0"; the text is not converted first.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Customer IDs in the list are forwarded as strings without checks.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Cust_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an is-null condition on Cust_ID.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Customer name equality; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Customer_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the trailing True on Customer_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Customer_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with test; a leading space in value stays in the prefix.
    ''' </summary>
    Public Sub SetWhere_Customer_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with test guarded by the blank check.
    ''' </summary>
    Public Sub SetWhere_Customer_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Customer_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' "ENC" is the only code that reaches the last branch, since an empty option is caught by the
    ''' "E" test first.
    ''' </summary>
    Public Sub SetWhere_Customer_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list leaves Customer_Name_TX unfiltered.
    ''' </summary>
    Public Sub SetWhere_Customer_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Customer_Name_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional is-null condition on Customer_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Customer_Name_TX_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Customer_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Customer_Name_TX_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Customer_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Quantity equality skips zero but accepts negatives, so "-1" becomes the Decimal -1 and "0"
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" selects rows whose Qty_Sold_NR is above zero; the string is forwarded as typed.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Quantity strings are taken from the list unchecked; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Qty_Sold_NR"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an is-null condition on Qty_Sold_NR.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' AuditType equality on the value as given; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_AuditType_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test on AuditType with the trailing True.
    ''' </summary>
    Public Sub SetWhere_AuditType_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with test; whitespace-only input is skipped.
    ''' </summary>
    Public Sub SetWhere_AuditType_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with test on AuditType.
    ''' </summary>
    Public Sub SetWhere_AuditType_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True, unlike SetWhere_AuditType_Equals.
    ''' </summary>
    Public Sub SetWhere_AuditType_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option "C" with "void" adds a contains test; an unrecognized option adds nothing.
    ''' </summary>
    Public Sub SetWhere_AuditType(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Restricts AuditType to the listed strings; an empty list is ignored and a Nothing list
    ''' throws.
    ''' </summary>
    Public Sub SetWhere_AuditType_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "AuditType"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional is-null condition on AuditType.
    ''' </summary>
    Public Sub SetWhere_AuditType_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("AuditType", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_AuditType_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("AuditType", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Category name equality; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the trailing True on Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with test on the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with test guarded like the rest.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Category_Name_TX_Equals, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Nothing or "" as QueryOption both give the plain equality branch.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds no condition.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Category_Name_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an is-null condition on Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Department name equality; whitespace-only input is treated as blank.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the trailing True on Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with test; the value keeps any spaces.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ends-with test on Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Five recognized codes; anything else leaves Dept_Name_TX unfiltered without an error.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List values go on unchanged; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim newCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCriteria.colname = "Dept_Name_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional is-null condition on Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Parses with CDate in the current culture and compares the full DateTime, with no truncation
    ''' requested.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsDate(value) Then
            'add the query criteria 
            Me.m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with truncation on.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A blank or unparsable StartValue adds nothing, even if EndValue parses; an unparsable
    ''' EndValue with a valid start falls back to an equality on the start.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' Both values must parse for the Between branch; IsDate(Nothing) is False.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                'if both are dates then build a between clause 
                Dim newCriteria As GalriVik.DataQueryCriteria = _
                                    Me.m_DataQuery.NewQueryCriteria

                newCriteria.colname = "Trans_Complete_DT"
                newCriteria.value = CDate(StartValue)
                newCriteria.Endvalue = CDate(EndValue)
                newCriteria.op = GalriVik.DataqueryOps.Between
                ' TruncDate comes from the caller here.
                newCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                'if only one is a date then use an equals to match on days 
                Dim newCriteria2 As GalriVik.DataQueryCriteria = _
                                    Me.m_DataQuery.NewQueryCriteria
                ' The fallback sets DataType to "DateTime", which the Between branch above leaves
                ' unset.
                newCriteria2.colname = "Trans_Complete_DT"
                newCriteria2.value = (CDate(StartValue))
                newCriteria2.op = GalriVik.DataqueryOps._Equals
                newCriteria2.TruncDate = TruncDateField
                newCriteria2.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blank or unparsable input adds nothing; truncation is always on.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_DateTrunc(ByVal value As String)
        'truncates the time from the database date value and performs an equal to compare. 

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                    AndAlso IsDate(value) Then
            'add the query criteria 

            Dim newCriteria As GalriVik.DataQueryCriteria = _
                        Me.m_DataQuery.NewQueryCriteria

            newCriteria.colname = "Trans_Complete_DT"
            newCriteria.value = CDate(value)
            newCriteria.op = GalriVik.DataqueryOps._Equals
            ' Always True, so only the calendar day of value matters for the match.
            newCriteria.TruncDate = True
            newCriteria.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Every call adds a condition; a default Date arrives as Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_GreaterThan(ByVal value As Date)
        'add the query criteria (changed value to type date 
        Me.m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' No truncation is requested, so the time part of value counts.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_LessThan(ByVal value As Date)
        'add the query criteria (changed value to DateTime) 
        Me.m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds an is-null condition on Trans_Complete_DT on every call.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_IsNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Each call appends one more not-null condition on Trans_Complete_DT.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
        'add the query criteria 
        Me.m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
