' Adds filter criteria for one group of item columns to the class's m_DataQuery. There are three
' groups: the StoreLiveCloud_LastLocalUpdate_DT date column, the text columns
' (Web_Inventory_Item_ID, Website_Title_TX, Website_Handle_TX, SEO_Title_TX, SEO_Desc_TX) and the
' Decimal columns (Shipping_Weight_NR, Ref_Web_Template_ID and the three Ship_*_NR sizes). Each
' SetWhere_ call either adds one criterion or, when its input is null, blank, not parseable or an
' empty list, returns without touching the query. Calls accumulate, so callers build a filter by
' calling several of these before the query runs. Criteria enter the query either through
' AddCriteria or through an object from NewQueryCriteria whose fields are then set one by one.
Imports System
Imports System.Collections.Generic
Imports GalriVik

Partial Public Class ItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Convenience overload that always asks for the date part only to be compared, by passing True
    ''' as TruncDateField.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, _
                                                ByVal EndValue As String)

        ' Passing True here makes this overload equal to calling the three-argument form with
        ' TruncDateField = True.
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds a date criterion from two strings. It produces a Between filter when both parse as
    ''' dates, an equality filter on StartValue when only StartValue parses, and nothing otherwise.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, _
                                    ByVal EndValue As String, _
                                    ByVal TruncDateField As Boolean)

        ' A null or whitespace-only StartValue means no date filter at all, even if EndValue holds
        ' a valid date.
        If (Not (StartValue Is Nothing)) Then
            If (StartValue.Trim.Length > 0) Then
                ' EndValue is not null-checked first because IsDate(Nothing) returns False, which
                ' sends a missing end date to the single-date branch below.
                If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

                    ' The criterion comes from NewQueryCriteria and its column, bounds and
                    ' operator are set on it directly, rather than being passed to AddCriteria as
                    ' the other methods here do.
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    criteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    ' CDate parses with the current culture's date rules, the same rules IsDate
                    ' has just accepted, so this conversion cannot fail here.
                    criteria.value = CDate(StartValue)
                    criteria.Endvalue = CDate(EndValue)
                    criteria.op = DataqueryOps.Between
                    ' TruncDate carries the caller's choice. True is what the two-argument
                    ' overload and DateTrunc use.
                    criteria.TruncDate = TruncDateField

                ElseIf (IsDate(StartValue)) Then
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    criteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    criteria.value = CDate(StartValue)
                    criteria.op = DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    criteria.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Equality filter on the date column that always sets TruncDate, for callers holding a single
    ''' date string. Null, blank or non-date input adds nothing.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsDate(value)) Then
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    criteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    criteria.value = CDate(value)
                    criteria.op = DataqueryOps._Equals
                    ' TruncDate is fixed to True here; there is no parameter to turn it off,
                    ' unlike the range method.
                    criteria.TruncDate = True
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime that is already typed, so there is no parsing or blank check; every call
    ''' adds a strict greater-than criterion.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Mirror of the GreaterThan method with a strict less-than operator. Calling both on the same
    ''' column gives an exclusive window.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' IsNull needs no comparison value, so String.Empty is passed only to fill the value argument.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same placeholder value as IsNull; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Web_Inventory_Item_ID. A null or whitespace-only value adds nothing, and a
    ''' value that passes the check is sent untrimmed, so " A1 " is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                ' No trailing flag is passed, unlike the Contains, StartsWith, EndsWith and
                ' EqualsNoCase variants, which all pass True.
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Substring match. The trailing True is the only difference between this call and an Equals
    ''' call apart from the operator.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_Contains(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match, with the same null and blank guard and the same trailing True as Contains.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_StartsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Startswith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match, built the same way as StartsWith.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_EndsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Web_Inventory_Item_ID_Equals; the only difference
    ''' is the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_EqualsNoCase(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Chooses the match kind from a short code: "C", "E", "SW", "EW" or "ENC". Any other code adds
    ''' no criterion, and the value is still guarded against null and blank first.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID(ByVal value As String, ByVal QueryOption As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (QueryOption = "C") Then
                    m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Contains, True)
                ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals)
                ElseIf (QueryOption = "SW") Then
                    m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Startswith, True)
                ElseIf (QueryOption = "EW") Then
                    m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.EndsWith, True)
                ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter from a list of strings. An empty list adds nothing, and a null list throws on
    ''' .Count because there is no null check.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            ' The criterion is obtained through the DataQuery property instead of the m_DataQuery
            ' field used elsewhere in this class.
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Web_Inventory_Item_ID"
            criteria.op = DataqueryOps.InQuery
            ' The caller's list object is assigned as is; duplicates and blank entries are not
            ' filtered out.
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Same placeholder pattern as the date column's IsNull, typed as String.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Website_Title_TX exact match, following the same guard as the Web_Inventory_Item_ID methods:
    ''' null or whitespace-only input is ignored, and other input is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Substring match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_Contains(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_StartsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.Startswith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_EndsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same operator as Equals, and it adds the trailing True.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_EqualsNoCase(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Dispatch by code, as for Web_Inventory_Item_ID. An empty or Nothing code gives Equals, and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (QueryOption = "C") Then
                    m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals)
                ElseIf (QueryOption = "SW") Then
                    m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.Startswith, True)
                ElseIf (QueryOption = "EW") Then
                    m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and a null list throws when Count is read.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Website_Title_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' The value argument is only a placeholder for the null test.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_IsNull()
        m_DataQuery.AddCriteria("Website_Title_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Website_Title_TX_IsNotNull()
        m_DataQuery.AddCriteria("Website_Title_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Website_Handle_TX exact match. Whitespace-only input is skipped, and "abc " would be matched
    ''' including its trailing space.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Substring match; the trailing True is passed as for the other non-Equals variants.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_Contains(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the handle column.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_StartsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.Startswith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the handle column.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_EndsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals operator plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_EqualsNoCase(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Code-driven dispatch. "E", "" and Nothing all produce the plain Equals, "ENC" produces
    ''' Equals with True, and unrecognized codes produce no criterion.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (QueryOption = "C") Then
                    m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals)
                ElseIf (QueryOption = "SW") Then
                    m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.Startswith, True)
                ElseIf (QueryOption = "EW") Then
                    m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on handles. There is no per-entry validation, and an empty list leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Website_Handle_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IsNull with the usual empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_IsNull()
        m_DataQuery.AddCriteria("Website_Handle_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_IsNotNull()
        m_DataQuery.AddCriteria("Website_Handle_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality filter. The value must be non-blank, pass IsNumeric and be nonzero; for
    ''' example "2.5" adds Shipping_Weight_NR = 2.5D, while "0" or "0.00" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    ' Zero is treated as "no filter", so this method cannot be used to find rows
                    ' whose weight is exactly zero.
                    If (CDbl(value) <> 0) Then
                        ' The value is converted with CDec so the criterion carries a Decimal that
                        ' matches the "Decimal" type tag.
                        m_DataQuery.AddCriteria("Shipping_Weight_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, there is no zero check, so "0" adds a weight &gt; 0 criterion. The value is
    ''' also passed as the original string, not converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_GreaterThan(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    m_DataQuery.AddCriteria("Shipping_Weight_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list entries are strings and are not checked with IsNumeric, so any text placed in the
    ''' list reaches the IN criterion.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Shipping_Weight_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test typed as Decimal, with String.Empty as the unused value.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IsNull()
        m_DataQuery.AddCriteria("Shipping_Weight_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of IsNull with the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IsNotNull()
        m_DataQuery.AddCriteria("Shipping_Weight_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rules as Shipping_Weight_NR_Equals: blank, non-numeric or zero input such as "0" adds
    ''' nothing, and "12" becomes 12D.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Template_ID_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    If (CDbl(value) <> 0) Then
                        m_DataQuery.AddCriteria("Ref_Web_Template_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and passes the raw string rather than a Decimal, unlike the Equals variant.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Template_ID_GreaterThan(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    m_DataQuery.AddCriteria("Ref_Web_Template_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The entries are not checked for being numeric, and an empty list is a no-op.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Template_ID_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Web_Template_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' The empty string is only a filler for the value argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Template_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Web_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Web_Template_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Web_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality; "-0" also parses to zero and is skipped.
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    If (CDbl(value) <> 0) Then
                        m_DataQuery.AddCriteria("Ship_Length_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strict greater-than using the unconverted string, with no zero exclusion.
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_GreaterThan(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    m_DataQuery.AddCriteria("Ship_Length_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter; a null list throws, an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Ship_Length_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Decimal-typed null test.
    ''' </summary>
    Public Sub SetWhere_Ship_Length_NR_IsNull()
        m_DataQuery.AddCriteria("Ship_Length_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ship_Length_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ship_Length_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ship_Width_NR equality follows the same numeric, nonzero and CDec rules as the other _NR
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    If (CDbl(value) <> 0) Then
                        m_DataQuery.AddCriteria("Ship_Width_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than with the raw numeric string; zero is allowed as the bound.
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_GreaterThan(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    m_DataQuery.AddCriteria("Ship_Width_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unvalidated string list becomes the IN values.
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Ship_Width_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on the width column.
    ''' </summary>
    Public Sub SetWhere_Ship_Width_NR_IsNull()
        m_DataQuery.AddCriteria("Ship_Width_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ship_Width_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ship_Width_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ship_Height_NR equality: input "3.75" adds 3.75D, input "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    If (CDbl(value) <> 0) Then
                        m_DataQuery.AddCriteria("Ship_Height_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raw-string greater-than, as for the other size columns.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_GreaterThan(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (IsNumeric(value)) Then
                    m_DataQuery.AddCriteria("Ship_Height_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list returns without creating a criterion.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Ship_Height_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on the height column.
    ''' </summary>
    Public Sub SetWhere_Ship_Height_NR_IsNull()
        m_DataQuery.AddCriteria("Ship_Height_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ship_Height_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ship_Height_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SEO_Title_TX exact match. Whitespace-only input is skipped, and non-blank input is sent
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Substring match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_Contains(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_StartsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Startswith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_EndsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals operator plus the trailing True argument, which is all that separates it from
    ''' SetWhere_SEO_Title_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_EqualsNoCase(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Dispatch by code. "C", "SW" and "EW" map to Contains, StartsWith and EndsWith; "E", "" or
    ''' Nothing give the plain Equals; "ENC" gives Equals with True; anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                If (QueryOption = "C") Then
                    m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals)
                ElseIf (QueryOption = "SW") Then
                    m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.Startswith, True)
                ElseIf (QueryOption = "EW") Then
                    m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                    m_DataQuery.AddCriteria("SEO_Title_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An IN list on the title column; a null list throws and an empty one is ignored.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "SEO_Title_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test with a placeholder value.
    ''' </summary>
    Public Sub SetWhere_SEO_Title_TX_IsNull()
        m_DataQuery.AddCriteria("SEO_Title_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SEO_Title_TX_IsNotNull()
        m_DataQuery.AddCriteria("SEO_Title_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SEO_Desc_TX exact match. It applies the same null and whitespace guard as the other text
    ''' columns and does not trim the value.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_Equals(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the description, passing the trailing True.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_Contains(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the description.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_StartsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.Startswith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the description.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_EndsWith(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals operator with the trailing True flag. For this column, this is the last variant
    ''' provided.
    ''' </summary>
    Public Sub SetWhere_SEO_Desc_TX_EqualsNoCase(ByVal value As String)
        If (Not (value) Is Nothing) Then
            If (value.Trim.Length > 0) Then
                m_DataQuery.AddCriteria("SEO_Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub


End Class
