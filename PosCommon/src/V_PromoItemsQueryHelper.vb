' Builds filter criteria for one query by turning loosely typed caller input into calls on the
' m_DataQuery object inherited from GalriVik.BaseQueryHelper. Each public SetWhere method targets
' one named column and one comparison, and callers combine filters by calling several methods on
' the same helper instance. String input is screened before anything is added: null or whitespace
' values, non-numeric text for decimal columns, zero for decimal equality, and unparseable text
' for date columns all make the call return without touching the query. Date ranges, date
' truncation and IN lists build a criterion object through NewQueryCriteria and set its fields
' directly, while every other filter goes through AddCriteria with a column name, a value, a type
' name and an operator.
Imports GalriVik


''' <summary>
''' Holds no fields of its own; every method writes into the query object supplied by the base
''' class, so one instance accumulates all filters set on it. No method here reads what another has
''' set, and the only method that calls another is each two-argument Range overload, so the shown
''' code imposes no call order. Columns fall into three families: decimal columns get equality,
''' greater-than, IN and null tests; text columns get equality, contains, starts-with, ends-with, an
''' option-code dispatcher, IN and null tests; date columns get equality, range, truncated equality,
''' greater-than, less-than and null tests.
''' </summary>
Public Class V_PromoItemsQueryHelper
    Inherits GalriVik.BaseQueryHelper

    '**********************************************************************************
    ' The Query Criteria related to the Item_ID column 
    '**********************************************************************************
#Region "Query Criteria 'Item_ID' Functions"

    ''' <summary>
    ''' Equality filter for the decimal Item_ID column. The value must be non-blank, pass IsNumeric
    ''' and convert to a non-zero double; only then is it converted again with CDec and handed to
    ''' AddCriteria with the "Decimal" type name. Example: "42" gives CDbl 42, which is not zero, so
    ''' Item_ID = 42 is added; "0" or "0.00" gives 0 and the call silently adds nothing, so zero
    ''' cannot be searched for through this method; "abc" fails IsNumeric and is ignored.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        ' The blank test trims only for the check itself; IsNumeric, CDbl and CDec below all see
        ' the untrimmed string.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' AndAlso short-circuits, so CDbl runs only on strings IsNumeric accepted and does not
            ' raise a cast error here. A numeric string too large for Decimal, such as "1E30",
            ' still passes both tests because CDbl handles it, and then CDec on the next line
            ' raises an OverflowException out of this method.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Item_ID. Unlike the equality method it does not reject zero, so "0"
    ''' adds Item_ID greater than "0", and negatives such as "-5" are accepted too. The value handed
    ''' to AddCriteria is the original string, not a converted number, paired with the "Decimal"
    ''' type name.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN filter on Item_ID from a list of strings. An empty list adds nothing at all; a
    ''' list that is Nothing raises NullReferenceException at the Count test because there is no
    ''' null check before it. Entries are not validated as numbers, and no DataType is set on the
    ''' criterion, so a non-numeric entry such as "x" is passed along with the rest.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from the DataQuery property and is configured field by field;
            ' this method never calls AddCriteria, unlike the scalar filters in this region that
            ' go through m_DataQuery.
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Item_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and has no guard, so every call reaches AddCriteria with the ISNULL operator,
    ''' the "Decimal" type name and an empty value argument.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Counterpart of the IsNull method with ISNOTNULL as the operator. Calling both on the same
    ''' column sends both criteria; nothing here detects the contradiction.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Promo_ID column 
    '**********************************************************************************
#Region "Query Criteria 'Promo_ID' Functions"

    ''' <summary>
    ''' Promo_ID equality follows the same screening as Item_ID: a blank, non-numeric or zero-valued
    ''' string is dropped without error. Example: "7.0" passes IsNumeric, CDbl gives 7, which is not
    ''' zero, and CDec turns the same string into the Decimal 7.0 that is added as Promo_ID = 7.0.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The CDbl test rules out only zero; negatives such as "-3" pass and become CDec(-3)
            ' in the criterion.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Promo_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Because zero is not screened here, SetWhere_Promo_ID_GreaterThan("0") adds Promo_ID greater
    ''' than "0" while SetWhere_Promo_ID_Equals("0") adds nothing; a caller treating "0" as "no
    ''' filter" gets different results from the two methods.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Promo_ID. The list must not be Nothing, and an empty list is skipped entirely
    ''' rather than producing an IN criterion with no members.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Promo_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a Promo_ID null test with the Decimal type name on every call.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IsNull()
        m_DataQuery.AddCriteria("Promo_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Adds a Promo_ID not-null test on every call, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IsNotNull()
        m_DataQuery.AddCriteria("Promo_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Name_TX column 
    '**********************************************************************************
#Region "Query Criteria 'Name_TX' Functions"

    ''' <summary>
    ''' Text equality: the value is checked for being non-null and non-blank after trimming, but the
    ''' original, untrimmed string is what goes to AddCriteria. Example: "  Soda " passes and is
    ''' sent as "  Soda " with its spaces; "   " trims to empty and is skipped. This plain equality
    ''' passes four arguments, with no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Name_TX. It differs from the plain equality call by the CONTAINS operator
    ''' and the trailing True argument; the value is neither trimmed nor otherwise altered before it
    ''' is sent.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match; same blank guard and trailing True as the contains method, with only the
    ''' operator changed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on Name_TX; the value is sent untrimmed, so any trailing space in the
    ''' caller's input is sent with it.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from _Equals only by passing DataqueryOps._Equals and the trailing True; the
    ''' untrimmed value is the same.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on a short option code instead of exposing one method per operator: "C" is
    ''' contains, "E" or empty is plain equality, "SW" is starts-with, "EW" is ends-with and "ENC"
    ''' is equality with the trailing True. Any other code, such as "X", passes the value guard yet
    ''' adds nothing. A QueryOption of Nothing compares equal to String.Empty under Visual Basic
    ''' string comparison, so it takes the plain-equality branch.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        ' The value guard runs before the option is inspected, so a blank value adds nothing
        ' whatever option is passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on the text column. Nothing here trims, de-duplicates or validates entries, so
    ''' "Soda" and "Soda " go into the criterion as two separate strings; a Nothing list raises at
    ''' the Count test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a Name_TX null test with the "String" type name; there is no input and no guard.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Adds a Name_TX not-null test; every call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Style_TX column 
    '**********************************************************************************
#Region "Query Criteria 'Style_TX' Functions"

    ''' <summary>
    ''' Same guard-then-add pattern as Name_TX, targeting Style_TX. Nothing is tested before Trim is
    ''' called, which is why the IsNot Nothing check must stay first in the AndAlso chain: reversing
    ''' the order would call Trim on Nothing and raise NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Style_TX with the trailing True flag. Example: "Red" passes the guard and is
    ''' sent as-is; "" and Nothing are dropped before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Style_TX; the trailing True matches the contains and ends-with calls.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Style_TX with the same guard and trailing flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True; the only difference from SetWhere_Style_TX_Equals is that
    ''' extra argument.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Style_TX. Example: ("M", "SW") fails the "C" and "E"/empty tests,
    ''' matches "SW" and adds a STARTSWITH criterion with value "M"; ("M", "Z") matches none of the
    ''' codes and adds nothing, without error.
    ''' </summary>
    Public Sub SetWhere_Style_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion through the DataQuery property rather than AddCriteria and leaves
    ''' DataType unset, whereas the AddCriteria calls in this region pass "String".
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Style_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Size_TX column 
    '**********************************************************************************
#Region "Query Criteria 'Size_TX' Functions"

    ''' <summary>
    ''' Size_TX equality; no length limit or pattern check is applied, so any non-blank text,
    ''' including punctuation, is accepted and sent unchanged.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Size_TX; a one-character value such as "L" passes the guard like any other.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Size_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Size_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Size_TX carrying the trailing True that the plain Equals method omits.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Size_TX. Worked case: ("10", "EW") passes the value guard, fails "C", fails
    ''' "E"/empty, fails "SW", matches "EW" and adds an ENDSWITH criterion with value "10" and the
    ''' trailing True. The branches are an If/ElseIf chain, so at most one criterion is added per
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Size_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped; a one-element list such as {"XL"} still produces an IN criterion
    ''' rather than an equality criterion.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Size_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Size_TX, added on every call.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Size_TX, added on every call.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Color_ID column 
    '**********************************************************************************
#Region "Query Criteria 'Color_ID' Functions"

    ''' <summary>
    ''' Decimal equality on Color_ID. The zero test happens on the CDbl result before CDec runs, so
    ''' a string that is numeric but zero, such as "0.000", is rejected even though CDec could have
    ''' produced the Decimal 0.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Color_ID with IsNumeric as the only check; the raw string is what
    ''' AddCriteria receives, so "5" and "5.0" reach it as different strings.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Color_ID is sent as a Decimal by the equality method, but the IN list stays a list of
    ''' strings and nothing checks that each entry is numeric.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Color_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Color_ID, no guard.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Color_ID, no guard.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Mfg_ID column 
    '**********************************************************************************
#Region "Query Criteria 'Mfg_ID' Functions"

    ''' <summary>
    ''' Equality on Mfg_ID. A criterion is added only when the value is non-blank, IsNumeric returns
    ''' True and CDbl(value) is not zero; failing any of these leaves the query unchanged without
    ''' signalling the caller.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Mfg_ID accepts zero and negative input, so "-1" adds Mfg_ID greater than
    ''' "-1".
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Mfg_ID; the Count test makes an empty list a no-op and a Nothing list an
    ''' exception.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Mfg_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Ref_Item_CD column 
    '**********************************************************************************
#Region "Query Criteria 'Ref_Item_CD' Functions"

    ''' <summary>
    ''' Ref_Item_CD is handled as text, so a code with leading zeros such as "007" is sent as the
    ''' string "007" and is not converted to a number as the decimal columns are.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Ref_Item_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Ref_Item_CD; example: "AB" passes the guard and is sent untouched.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Ref_Item_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Ref_Item_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Ref_Item_CD. The branches are tested in the order C, E or empty, SW, EW, ENC,
    ''' and the first match wins, so each call adds at most one criterion; an unrecognised code adds
    ''' none.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Ref_Item_CD; entries keep whatever leading zeros or spaces the caller supplied.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Item_CD"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Promo_Name_TX column 
    '**********************************************************************************
#Region "Query Criteria 'Promo_Name_TX' Functions"

    ''' <summary>
    ''' Promo_Name_TX equality without the trailing flag. Example: Nothing fails the first test
    ''' before Trim is reached; "Spring Sale" is sent as typed.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Promo_Name_TX; the value is sent whole, so a multi-word input such as "Spring
    ''' Sale" is one value, not two separate terms.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Promo_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Promo_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Promo_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option dispatcher for Promo_Name_TX; ("Sale", "C") adds CONTAINS with the trailing True,
    ''' ("Sale", Nothing) falls into the "E" branch because Nothing equals String.Empty in a Visual
    ''' Basic string comparison.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Promo_Name_TX built directly on the criterion object.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Promo_Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Promo_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Promo_Name_TX", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Promo_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Name_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Store_ID column 
    '**********************************************************************************
#Region "Query Criteria 'Store_ID' Functions"

    ''' <summary>
    ''' Store_ID equality. Traces: "3" gives CDbl 3, not zero, so Store_ID = CDec 3 is added; ""
    ''' fails the blank test; "3a" fails IsNumeric; "0" passes IsNumeric but fails the zero test.
    ''' Only the first of these changes the query.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Store_ID; "0" is accepted here, so this method can express "any positive
    ''' store number" where the equality method cannot use zero at all.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Store_ID; the list entries remain strings.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Store_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Start_DT column 
    '**********************************************************************************
#Region "Query Criteria 'Start_DT' Functions"

    ''' <summary>
    ''' Equality on Start_DT. IsDate guards CDate, so text that does not parse as a date is dropped
    ''' silently and CDate is reached only for strings IsDate accepted; the converted DateTime, not
    ''' the string, is passed with the "DateTime" type name. Both functions parse using the current
    ''' culture, so the same text can be accepted under one culture setting and skipped under
    ''' another. No truncation flag is set here, unlike the DateTrunc and Range methods.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload that forwards to the three-argument version with TruncDateField True,
    ''' so ranges built through it request truncation by default.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Start_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Chooses between two criterion shapes. If StartValue is blank nothing is added, even when
    ''' EndValue is a valid date. If both strings parse as dates, a BETWEEN criterion is built with
    ''' value as the start and Endvalue as the end. If only StartValue parses (EndValue Nothing,
    ''' blank or unparseable, since IsDate returns False for those), the call narrows to an equality
    ''' on the start date. If StartValue does not parse, nothing is added.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' There is no check that the start precedes the end; a reversed pair is passed through
            ' in the order given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Start_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                ' The BETWEEN criterion is given no DataType, while the single-date branch below
                ' sets it to "DateTime".
                criteria.op = DataqueryOps.BETWEEN
                criteria.TruncDate = TruncDateField


            ElseIf IsDate(StartValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Start_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Start_DT built directly on the criterion with TruncDate forced True, whatever
    ''' flag the Range overloads would use. Nothing is added for blank or unparseable input.
    ''' </summary>
    Public Sub SetWhere_Start_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Start_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than a string, so there is no parsing and no blank guard, and every
    ''' call adds a criterion. Passing Nothing from Visual Basic yields DateTime.MinValue, so a
    ''' criterion against MinValue is added instead of the call being skipped.
    ''' </summary>
    Public Sub SetWhere_Start_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Less-than on Start_DT with a typed DateTime; like the greater-than method it sets no
    ''' truncation flag, so the time of day in the argument is part of the comparison value.
    ''' </summary>
    Public Sub SetWhere_Start_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Start_DT with the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Start_DT_IsNull()
        m_DataQuery.AddCriteria("Start_DT", "", "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Start_DT.
    ''' </summary>
    Public Sub SetWhere_Start_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_DT", "", "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the End_DT column 
    '**********************************************************************************
#Region "Query Criteria 'End_DT' Functions"

    ''' <summary>
    ''' Equality on End_DT with the exact DateTime CDate produced, time component included, since no
    ''' TruncDate is set; the DateTrunc method is the variant that sets that flag.
    ''' </summary>
    Public Sub SetWhere_End_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("End_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument End_DT range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(StartValue As String, EndValue As String)
        SetWhere_End_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Worked cases: a parseable start and end give End_DT BETWEEN start and end with TruncDate
    ''' from the flag; a parseable start with "n/a" as end gives End_DT equal to the start; a blank
    ''' start with any end adds nothing; "n/a" as start adds nothing, because the ElseIf also needs
    ''' StartValue to parse.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(EndValue) is safe when EndValue is Nothing: IsDate returns False, so control
            ' moves to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "End_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                criteria.TruncDate = TruncDateField


            ElseIf IsDate(StartValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "End_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated equality on End_DT; the TruncDate flag is always True here, so a caller wanting an
    ''' untruncated single-date match uses the Equals method instead.
    ''' </summary>
    Public Sub SetWhere_End_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "End_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on End_DT; the typed parameter means no validation and a criterion on every
    ''' call.
    ''' </summary>
    Public Sub SetWhere_End_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Less-than on End_DT with no guard.
    ''' </summary>
    Public Sub SetWhere_End_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on End_DT.
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNull()
        m_DataQuery.AddCriteria("End_DT", "", "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on End_DT.
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNotNull()
        m_DataQuery.AddCriteria("End_DT", "", "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Promo_Type column 
    '**********************************************************************************
#Region "Query Criteria 'Promo_Type' Functions"

    ''' <summary>
    ''' Promo_Type equality; the type code is compared as text, so "1" and "01" are distinct values
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Promo_Type with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Promo_Type with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Promo_Type with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Promo_Type with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Promo_Type. Passing ("B", "ENC") walks past C, E/empty, SW and EW to the last
    ''' branch and adds an _Equals criterion with the trailing True; passing ("B", "") stops at the
    ''' second branch and adds the plain equality instead.
    ''' </summary>
    Public Sub SetWhere_Promo_Type(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Promo_Type; duplicates such as {"A", "A"} are kept as passed.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Promo_Type"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Promo_Type.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_IsNull()
        m_DataQuery.AddCriteria("Promo_Type", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Promo_Type.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Type", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the PrimaryItemNum column 
    '**********************************************************************************
#Region "Query Criteria 'PrimaryItemNum' Functions"

    ''' <summary>
    ''' PrimaryItemNum is handled as text although it holds item numbers by its name, so "00123" is
    ''' sent with its leading zeros and no numeric screening takes place.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on PrimaryItemNum; a fragment such as "123" passes the guard like any non-blank
    ''' text.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on PrimaryItemNum with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on PrimaryItemNum with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on PrimaryItemNum with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for PrimaryItemNum; each call adds at most one criterion, chosen by the first
    ''' matching code in the order C, E/empty, SW, EW, ENC.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PrimaryItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on PrimaryItemNum; entries go in as strings without trimming.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "PrimaryItemNum"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on PrimaryItemNum.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_IsNull()
        m_DataQuery.AddCriteria("PrimaryItemNum", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on PrimaryItemNum.
    ''' </summary>
    Public Sub SetWhere_PrimaryItemNum_IsNotNull()
        m_DataQuery.AddCriteria("PrimaryItemNum", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Vendor_ID column 
    '**********************************************************************************
#Region "Query Criteria 'Vendor_ID' Functions"

    ''' <summary>
    ''' Vendor_ID equality. Example: "12.5" passes IsNumeric and gives CDbl 12.5, so the Decimal
    ''' 12.5 is added even though the value is not a whole number; no integer check exists here.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Vendor_ID; the string is forwarded unconverted after IsNumeric accepts it.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Vendor_ID; the Count test rejects only the empty case.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Vendor_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Vendor_Name_TX column 
    '**********************************************************************************
#Region "Query Criteria 'Vendor_Name_TX' Functions"

    ''' <summary>
    ''' Vendor_Name_TX equality without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Vendor_Name_TX; example: "Acme" passes the guard and is sent with the CONTAINS
    ''' operator and the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Vendor_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Vendor_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Vendor_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Vendor_Name_TX; a blank value is rejected before any option code is compared,
    ''' so ("", "C") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Vendor_Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Vendor_YN column 
    '**********************************************************************************
#Region "Query Criteria 'Vendor_YN' Functions"

    ''' <summary>
    ''' Vendor_YN equality. Any non-blank text is accepted, not just one character: "Y" adds
    ''' Vendor_YN = "Y", and " Y" also passes and is sent with its leading space.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Vendor_YN with the trailing True; offered here like on every text column in this
    ''' file.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Vendor_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Vendor_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Vendor_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Vendor_YN; ("N", "E") and ("N", "") both add the plain equality Vendor_YN =
    ''' "N".
    ''' </summary>
    Public Sub SetWhere_Vendor_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Vendor_YN; a list such as {"Y", "N"} is accepted as given.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Vendor_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Vendor_YN.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN_IsNull()
        m_DataQuery.AddCriteria("Vendor_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_YN.
    ''' </summary>
    Public Sub SetWhere_Vendor_YN_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Mfg_YN column 
    '**********************************************************************************
#Region "Query Criteria 'Mfg_YN' Functions"

    ''' <summary>
    ''' Mfg_YN equality; the value is not restricted to a fixed set, so "Yes" would be sent as-is.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Mfg_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Mfg_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Mfg_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Mfg_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Mfg_YN; an unrecognised option such as "Y" adds nothing even though the value
    ''' itself is valid.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mfg_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Mfg_YN.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Mfg_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mfg_YN.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN_IsNull()
        m_DataQuery.AddCriteria("Mfg_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Mfg_YN.
    ''' </summary>
    Public Sub SetWhere_Mfg_YN_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Rain_Check_YN column 
    '**********************************************************************************
#Region "Query Criteria 'Rain_Check_YN' Functions"

    ''' <summary>
    ''' Rain_Check_YN equality; blank and Nothing values are ignored, every other value is sent
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Rain_Check_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Rain_Check_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Rain_Check_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Rain_Check_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Rain_Check_YN; ("Y", "SW") adds a STARTSWITH criterion, the same as calling
    ''' the StartsWith method directly.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Rain_Check_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNotNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the PromoPrice_ID column 
    '**********************************************************************************
#Region "Query Criteria 'PromoPrice_ID' Functions"

    ''' <summary>
    ''' PromoPrice_ID equality; zero is screened out by the CDbl test, so "0" cannot select rows
    ''' here, while the IN list method accepts {"0"} because it has no zero check.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("PromoPrice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on PromoPrice_ID; the original string is forwarded after IsNumeric.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("PromoPrice_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on PromoPrice_ID; entries are strings and are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "PromoPrice_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on PromoPrice_ID.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_IsNull()
        m_DataQuery.AddCriteria("PromoPrice_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on PromoPrice_ID.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_ID_IsNotNull()
        m_DataQuery.AddCriteria("PromoPrice_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Promo_Split_Price_NR column 
    '**********************************************************************************
#Region "Query Criteria 'Promo_Split_Price_NR' Functions"

    ''' <summary>
    ''' Equality on Promo_Split_Price_NR. Fractional input is kept: "1.99" gives CDbl 1.99, not
    ''' zero, and CDec("1.99") is added. A price of zero cannot be matched through this method
    ''' because "0" fails the zero test.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Promo_Split_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Promo_Split_Price_NR; "0" is accepted here, so prices above zero can be
    ''' selected even though zero itself cannot be matched by equality.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Promo_Split_Price_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Promo_Split_Price_NR; "1.99" and "1.990" remain separate string entries.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Promo_Split_Price_NR"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Promo_Split_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Promo_Split_Price_NR", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Promo_Split_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Split_Price_NR", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Promo_Tier_Type column 
    '**********************************************************************************
#Region "Query Criteria 'Promo_Tier_Type' Functions"

    ''' <summary>
    ''' Promo_Tier_Type equality without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Promo_Tier_Type with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Promo_Tier_Type with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Promo_Tier_Type with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Promo_Tier_Type with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Promo_Tier_Type; a QueryOption of Nothing behaves like "E" because Visual
    ''' Basic compares Nothing as an empty string.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Promo_Tier_Type.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Promo_Tier_Type"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Promo_Tier_Type.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_IsNull()
        m_DataQuery.AddCriteria("Promo_Tier_Type", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Promo_Tier_Type.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Tier_Type", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the RegPrice column 
    '**********************************************************************************
#Region "Query Criteria 'RegPrice' Functions"

    ''' <summary>
    ''' RegPrice equality. A regular price of zero cannot be matched with this method; the other
    ''' routes offered here are the IN list, which has no zero check, and the null tests.
    ''' </summary>
    Public Sub SetWhere_RegPrice_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("RegPrice", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on RegPrice; example: "9.99" passes IsNumeric and is sent as the string "9.99"
    ''' with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_RegPrice_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("RegPrice", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on RegPrice; this is the one path in the region where "0" reaches the query as a
    ''' value.
    ''' </summary>
    Public Sub SetWhere_RegPrice_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "RegPrice"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on RegPrice.
    ''' </summary>
    Public Sub SetWhere_RegPrice_IsNull()
        m_DataQuery.AddCriteria("RegPrice", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on RegPrice.
    ''' </summary>
    Public Sub SetWhere_RegPrice_IsNotNull()
        m_DataQuery.AddCriteria("RegPrice", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the PromoPrice column 
    '**********************************************************************************
#Region "Query Criteria 'PromoPrice' Functions"

    ''' <summary>
    ''' PromoPrice equality; "4.50" passes and becomes CDec 4.50, "0.00" is dropped by the zero
    ''' test, "free" is dropped by IsNumeric.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("PromoPrice", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on PromoPrice with no zero check.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("PromoPrice", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on PromoPrice.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "PromoPrice"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on PromoPrice.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_IsNull()
        m_DataQuery.AddCriteria("PromoPrice", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on PromoPrice.
    ''' </summary>
    Public Sub SetWhere_PromoPrice_IsNotNull()
        m_DataQuery.AddCriteria("PromoPrice", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the MixMatchPrice column 
    '**********************************************************************************
#Region "Query Criteria 'MixMatchPrice' Functions"

    ''' <summary>
    ''' MixMatchPrice equality under the same three conditions as the other decimal columns:
    ''' non-blank, numeric and non-zero.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("MixMatchPrice", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on MixMatchPrice; negative input such as "-1" passes IsNumeric and is
    ''' forwarded.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("MixMatchPrice", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on MixMatchPrice.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "MixMatchPrice"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on MixMatchPrice.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_IsNull()
        m_DataQuery.AddCriteria("MixMatchPrice", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on MixMatchPrice.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_IsNotNull()
        m_DataQuery.AddCriteria("MixMatchPrice", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the MixMatchID column 
    '**********************************************************************************
#Region "Query Criteria 'MixMatchID' Functions"

    ''' <summary>
    ''' MixMatchID equality; the numeric path means "0012" is accepted and becomes CDec 12, unlike
    ''' the text code column Ref_Mix_Match_CD where leading zeros are kept.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("MixMatchID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on MixMatchID.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("MixMatchID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on MixMatchID; "0012" stays as the string "0012" here, not the number 12.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "MixMatchID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on MixMatchID.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_IsNull()
        m_DataQuery.AddCriteria("MixMatchID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on MixMatchID.
    ''' </summary>
    Public Sub SetWhere_MixMatchID_IsNotNull()
        m_DataQuery.AddCriteria("MixMatchID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Ref_Mix_Match_CD column 
    '**********************************************************************************
#Region "Query Criteria 'Ref_Mix_Match_CD' Functions"

    ''' <summary>
    ''' Ref_Mix_Match_CD equality on text; no numeric conversion, so "0012" is sent as "0012".
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Ref_Mix_Match_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Ref_Mix_Match_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Ref_Mix_Match_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Ref_Mix_Match_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Ref_Mix_Match_CD; ("MM", "EW") adds ENDSWITH with the trailing True, and
    ''' ("MM", "W") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Ref_Mix_Match_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Mix_Match_CD"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ref_Mix_Match_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Ref_Mix_Match_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Mix_Match_Qty column 
    '**********************************************************************************
#Region "Query Criteria 'Mix_Match_Qty' Functions"

    ''' <summary>
    ''' Mix_Match_Qty equality. Fractional quantities such as "2.5" pass and are added as CDec 2.5,
    ''' and a quantity of "0" is dropped by the zero test rather than matched.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Mix_Match_Qty", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Mix_Match_Qty; "1" selects quantities above one, and "0" is accepted here
    ''' though equality rejects it.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Mix_Match_Qty", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Mix_Match_Qty.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Mix_Match_Qty"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mix_Match_Qty.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_IsNull()
        m_DataQuery.AddCriteria("Mix_Match_Qty", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Mix_Match_Qty.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Mix_Match_Qty", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the PromoActive_YN column 
    '**********************************************************************************
#Region "Query Criteria 'PromoActive_YN' Functions"

    ''' <summary>
    ''' PromoActive_YN equality without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on PromoActive_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on PromoActive_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on PromoActive_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on PromoActive_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for PromoActive_YN; because the value guard runs first, (Nothing, "E") adds
    ''' nothing rather than an equality against Nothing.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PromoActive_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on PromoActive_YN.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "PromoActive_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on PromoActive_YN.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_IsNull()
        m_DataQuery.AddCriteria("PromoActive_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on PromoActive_YN.
    ''' </summary>
    Public Sub SetWhere_PromoActive_YN_IsNotNull()
        m_DataQuery.AddCriteria("PromoActive_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Creat_BY column 
    '**********************************************************************************
#Region "Query Criteria 'Creat_BY' Functions"

    ''' <summary>
    ''' Creat_BY equality on text; the value is sent untrimmed after the blank check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Creat_BY; each recognised code maps to the same operator and flag as the
    ''' matching single-purpose method above it.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Creat_BY"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Creat_DT column 
    '**********************************************************************************
#Region "Query Criteria 'Creat_DT' Functions"

    ''' <summary>
    ''' Equality on Creat_DT; unparseable text such as "soon" fails IsDate and adds nothing, and a
    ''' parsed value carries its time of day since no truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument Creat_DT range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branching as the other date ranges: blank start adds nothing; start and end both
    ''' parseable gives BETWEEN; only the start parseable gives an equality on the start; an
    ''' unparseable start adds nothing even if the end parses.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' A caller passing TruncDateField False gets both bounds compared with their times of
            ' day as CDate produced them.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                criteria.TruncDate = TruncDateField


            ElseIf IsDate(StartValue) Then
                ' Single-date fallback for Creat_DT, reached when EndValue is Nothing, blank or
                ' unparseable.
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated equality on Creat_DT with TruncDate forced True and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Creat_DT; no guard, so Nothing from a caller becomes DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Less-than on Creat_DT; no guard.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Mod_BY column 
    '**********************************************************************************
#Region "Query Criteria 'Mod_BY' Functions"

    ''' <summary>
    ''' Mod_BY equality without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Mod_BY; unrecognised codes fall through every branch and leave the query
    ''' unchanged without signalling the caller.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Mod_BY"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Mod_DT column 
    '**********************************************************************************
#Region "Query Criteria 'Mod_DT' Functions"

    ''' <summary>
    ''' Equality on Mod_DT using the converted DateTime; blank and unparseable strings are skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument Mod_DT range with truncation requested.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mod_DT range: with two parseable dates, a BETWEEN criterion with the caller's truncation
    ''' flag; with only a parseable start, an equality on that start; otherwise nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.BETWEEN
                criteria.TruncDate = TruncDateField


            ElseIf IsDate(StartValue) Then
                ' Fallback equality on Mod_DT carrying the caller's TruncDateField and DataType
                ' "DateTime".
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated equality on Mod_DT; the flag is fixed at True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Mod_DT; every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Less-than on Mod_DT; every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Activ_YN column 
    '**********************************************************************************
#Region "Query Criteria 'Activ_YN' Functions"

    ''' <summary>
    ''' Activ_YN equality; the value is not limited to one character or to a fixed set.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Activ_YN; ("Y", "ENC") adds _Equals with the trailing True, the same as
    ''' calling the EqualsNoCase method.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Activ_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Ref_Unit_CD column 
    '**********************************************************************************
#Region "Query Criteria 'Ref_Unit_CD' Functions"

    ''' <summary>
    ''' Ref_Unit_CD goes through the numeric path, not the text path used by the other code columns:
    ''' "05" passes IsNumeric and is added as CDec 5, a non-numeric code such as "EA" is dropped,
    ''' and "0" is dropped by the zero test.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Ref_Unit_CD; the string is forwarded after IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Ref_Unit_CD; here a non-numeric code such as "EA" is not rejected, because the
    ''' list path does no validation.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Unit_CD"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ref_Unit_CD with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Ref_Unit_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Unit_Name_TX column 
    '**********************************************************************************
#Region "Query Criteria 'Unit_Name_TX' Functions"

    ''' <summary>
    ''' Unit_Name_TX equality without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Unit_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Unit_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Unit_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Unit_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Unit_Name_TX; a blank value stops the call before the option is read.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Unit_Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Combination_YN column 
    '**********************************************************************************
#Region "Query Criteria 'Combination_YN' Functions"

    ''' <summary>
    ''' Combination_YN equality on text without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Combination_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Combination_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Combination_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Combination_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Combination_YN; ("Y", "C") adds CONTAINS with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Combination_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Combination_YN.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Combination_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Combination_YN.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_IsNull()
        m_DataQuery.AddCriteria("Combination_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Combination_YN.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_IsNotNull()
        m_DataQuery.AddCriteria("Combination_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the SetCombinaton_YN column 
    '**********************************************************************************
#Region "Query Criteria 'SetCombinaton_YN' Functions"

    ''' <summary>
    ''' The column name SetCombinaton_YN is used exactly as spelled in every call of this region, so
    ''' it must match the column in the underlying data as written.
    ''' </summary>
    Public Sub SetWhere_SetCombinaton_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on SetCombinaton_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SetCombinaton_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on SetCombinaton_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SetCombinaton_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on SetCombinaton_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SetCombinaton_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on SetCombinaton_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SetCombinaton_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for SetCombinaton_YN; the same five codes and fall-through behaviour as the other
    ''' text columns.
    ''' </summary>
    Public Sub SetWhere_SetCombinaton_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SetCombinaton_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on SetCombinaton_YN.
    ''' </summary>
    Public Sub SetWhere_SetCombinaton_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "SetCombinaton_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on SetCombinaton_YN.
    ''' </summary>
    Public Sub SetWhere_SetCombinaton_YN_IsNull()
        m_DataQuery.AddCriteria("SetCombinaton_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on SetCombinaton_YN.
    ''' </summary>
    Public Sub SetWhere_SetCombinaton_YN_IsNotNull()
        m_DataQuery.AddCriteria("SetCombinaton_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Vendor_Part_No column 
    '**********************************************************************************
#Region "Query Criteria 'Vendor_Part_No' Functions"

    ''' <summary>
    ''' Vendor_Part_No equality on text; part numbers with dashes or leading zeros such as "00-12"
    ''' are sent unchanged.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Vendor_Part_No; example: "12" passes the guard and is sent with the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Vendor_Part_No with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on Vendor_Part_No with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Vendor_Part_No with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Vendor_Part_No; at most one criterion per call, none for an unknown code.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Vendor_Part_No.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Vendor_Part_No"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Vendor_Part_No.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_IsNull()
        m_DataQuery.AddCriteria("Vendor_Part_No", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_Part_No.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Part_No", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the PLU_TX column 
    '**********************************************************************************
#Region "Query Criteria 'PLU_TX' Functions"

    ''' <summary>
    ''' PLU_TX is handled as text, so a numeric-looking code such as "4011" is sent as a string and
    ''' not screened with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on PLU_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on PLU_TX; "40" passes the guard and is sent as "40".
    ''' </summary>
    Public Sub SetWhere_PLU_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on PLU_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on PLU_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for PLU_TX; ("4011", "") adds the plain equality because an empty option is taken
    ''' by the "E" branch.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on PLU_TX; entries keep any leading zeros the caller supplied.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "PLU_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on PLU_TX.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on PLU_TX.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("PLU_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the Dept_Num_ID column 
    '**********************************************************************************
#Region "Query Criteria 'Dept_Num_ID' Functions"

    ''' <summary>
    ''' Dept_Num_ID equality; "7" becomes CDec 7, "0" is dropped by the zero test, and a blank or
    ''' non-numeric string adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Dept_Num_ID; "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Dept_Num_ID; entries are strings and are not checked.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Dept_Num_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Dept_Num_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Dept_Num_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the TransmitToScale_YN column 
    '**********************************************************************************
#Region "Query Criteria 'TransmitToScale_YN' Functions"

    ''' <summary>
    ''' TransmitToScale_YN equality without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on TransmitToScale_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on TransmitToScale_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on TransmitToScale_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on TransmitToScale_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for TransmitToScale_YN; ("N", "SW") adds STARTSWITH, ("N", "S") adds nothing.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on TransmitToScale_YN.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "TransmitToScale_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on TransmitToScale_YN.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on TransmitToScale_YN.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


    '**********************************************************************************
    ' The Query Criteria related to the SendSpecialPrices_YN column 
    '**********************************************************************************
#Region "Query Criteria 'SendSpecialPrices_YN' Functions"

    ''' <summary>
    ''' SendSpecialPrices_YN equality without the trailing flag; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on SendSpecialPrices_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on SendSpecialPrices_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with on SendSpecialPrices_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on SendSpecialPrices_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for SendSpecialPrices_YN; the value guard first, then the codes in the order C,
    ''' E/empty, SW, EW, ENC, the first match adding the single criterion.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on SendSpecialPrices_YN; an empty list is skipped and a Nothing list raises at the
    ''' Count test.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "SendSpecialPrices_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on SendSpecialPrices_YN.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on SendSpecialPrices_YN.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


End Class
