' Adds WHERE-clause filters to a query through a partial class built on GalriVik.BaseQueryHelper,
' for the numeric Warehouse_ID column and the text columns lblCustomDropdown1 through
' lblCustomDropdown8. Each setter checks its input and then either calls m_DataQuery.AddCriteria
' with a column name, value, type name and DataqueryOps operator, or fills in a criteria object
' from MyBase.DataQuery.NewQueryCriteria. Blank, Nothing or rejected input adds nothing and raises
' no error, so callers can pass raw form values straight in. lblCustomDropdown1 to 7 each get the
' same set of text, list and null setters, while lblCustomDropdown8 has only Equals, Contains,
' StartsWith and EndsWith.
Imports GalriVik

Partial Public Class V_UserQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds an equality filter on Warehouse_ID, but only when the text is a nonzero number.
    ''' Nothing, blank, non-numeric and zero inputs all return without touching the query.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' This check has to come before the Trim call on the next line, because calling Trim on
        ' Nothing would throw a NullReferenceException.
        If IsNothing(value) Then Exit Sub
        ' Trim is used only for this test, so a whitespace-only string such as "   " counts as
        ' blank and is skipped.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Non-numeric text such as "abc" fails IsNumeric and falls through to End Sub without
        ' adding a criterion.
        If IsNumeric(value) Then
            ' Zero is treated as "no warehouse chosen". For example, "0", "0.00" and " 0 " all
            ' give CDbl = 0 and exit, while "3" goes on to the AddCriteria call below.
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            ' The value is converted with CDec before it is passed, so "12.50" is sent as the
            ' Decimal 12.5 rather than as text, matching the "Decimal" type name given for the
            ' column.
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, this one has no zero check and passes the original string without
    ''' converting it. "0" therefore adds a Warehouse_ID greater-than-0 criterion.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' As in the Equals setter, non-numeric input is ignored quietly rather than reported.
        If IsNumeric(value) Then
            ' The value still holds any surrounding spaces, because the Trim above was used only
            ' for the blank test.
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN filter for Warehouse_ID from a list of strings. The list itself must not be
    ''' Nothing, because Count is read with no check and would throw. An empty list does nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' This goes through MyBase.DataQuery.NewQueryCriteria and then sets fields on the
            ' object it returns, instead of calling m_DataQuery.AddCriteria as the single-value
            ' setters do.
            Dim myCriteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            myCriteria.colname = "Warehouse_ID"
            myCriteria.op = DataqueryOps.InQuery

            ' The list entries are not trimmed or checked to be numeric here, unlike the numeric
            ' check applied in the single-value Warehouse_ID setters.
            myCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so it always makes the AddCriteria call. String.Empty fills the value slot,
    ''' because IsNull compares against no value.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same as IsNull but with DataqueryOps.IsNotNull. Calling both adds two opposite criteria, one
    ''' after the other.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact-match filter on lblCustomDropdown1. It uses the same Nothing-then-blank guard as the
    ''' numeric setters but does no type check, because the column is passed with the "String" type.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_Equals(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' This call has no fifth argument, which is the only thing that separates it from
        ' EqualsNoCase below.
        m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring filter. Like StartsWith and EndsWith, it passes True as the fifth AddCriteria
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_Contains(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The value keeps its spaces, so " abc" is passed with the leading space even though the
        ' guard above trimmed it.
        m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown1_StartsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown1_EndsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same column and the same _Equals operator as the Equals setter. The extra True argument is
    ''' the only difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_EqualsNoCase(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Chooses one of the specific text operators from a short code: "C", "E", "SW", "EW" or "ENC".
    ''' The value guard runs first, so a blank value adds nothing whatever the code is.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' In VB, comparing a string with = treats Nothing as an empty string. A QueryOption of
        ' Nothing therefore fails this test and matches the String.Empty test on the next branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown1", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list pattern as Warehouse_ID_IN_List, applied to lblCustomDropdown1. A Nothing list
    ''' throws on Count, and an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim myCriteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            myCriteria.colname = "lblCustomDropdown1"
            myCriteria.op = DataqueryOps.InQuery

            myCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' A blank value can't request a null test through the text setters, because they exit on blank
    ''' input. This separate setter is the way to filter on null.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown1_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown1", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_lblCustomDropdown1_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown1", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown2 repeats the lblCustomDropdown1 setters exactly, changing only the column
    ''' name passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_Equals(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_lblCustomDropdown2_Contains(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown2_StartsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown2_EndsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown2_EqualsNoCase(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same code dispatch as SetWhere_lblCustomDropdown1. For example, ("abc", "SW") adds a
    ''' StartsWith criterion, and ("abc", "") adds the _Equals criterion without True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown2", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws NullReferenceException on Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim myCriteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            myCriteria.colname = "lblCustomDropdown2"
            myCriteria.op = DataqueryOps.InQuery

            myCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Passes String.Empty as a placeholder value, with the "String" type name for this text
    ''' column.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown2_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown2", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_lblCustomDropdown2_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown2", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown3 follows the same pattern, and only the column name string differs.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_Equals(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_lblCustomDropdown3_Contains(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown3_StartsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown3_EndsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown3_EqualsNoCase(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Branch order matters here: "E" is tested before "ENC", so the empty option resolves to the
    ''' first one.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown3", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criteria on lblCustomDropdown3. The list entries are not checked for blanks.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown3_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim myCriteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            myCriteria.colname = "lblCustomDropdown3"
            myCriteria.op = DataqueryOps.InQuery

            myCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_lblCustomDropdown3_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown3", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_lblCustomDropdown3_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown3", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown4 setters. Blank or Nothing values exit before AddCriteria is reached.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_Equals(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_lblCustomDropdown4_Contains(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown4_StartsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown4_EndsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown4_EqualsNoCase(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' An unrecognised QueryOption silently adds no filter, so a wrong code looks the same to the
    ''' caller as an empty search box.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown4", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list is skipped before NewQueryCriteria is called.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown4_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim myCriteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            myCriteria.colname = "lblCustomDropdown4"
            myCriteria.op = DataqueryOps.InQuery

            myCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_lblCustomDropdown4_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown4", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_lblCustomDropdown4_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown4", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown5 setters. Each one adds a criterion through m_DataQuery only after the
    ''' Nothing and blank guard passes.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_Equals(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_lblCustomDropdown5_Contains(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown5_StartsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown5_EndsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown5_EqualsNoCase(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' "C" maps to Contains, "SW" to StartsWith, "EW" to EndsWith and "ENC" to _Equals with True,
    ''' while "E" or empty maps to _Equals without True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown5", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets colname, op and StaticInValues on the object returned by NewQueryCriteria. There is no
    ''' separate AddCriteria call in this method.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown5_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim myCriteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            myCriteria.colname = "lblCustomDropdown5"
            myCriteria.op = DataqueryOps.InQuery

            myCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_lblCustomDropdown5_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown5", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_lblCustomDropdown5_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown5", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown6 setters. The value is passed untrimmed, with the "String" type name.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_Equals(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_lblCustomDropdown6_Contains(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown6_StartsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown6_EndsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown6_EqualsNoCase(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Because the conditions use Or rather than OrElse, both comparisons in each compound test are
    ''' evaluated. Neither comparison has side effects, so the result is the same.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown6", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' List-based IN filter for lblCustomDropdown6, using the same empty-list skip as the other IN
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown6_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim myCriteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            myCriteria.colname = "lblCustomDropdown6"
            myCriteria.op = DataqueryOps.InQuery

            myCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_lblCustomDropdown6_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown6", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_lblCustomDropdown6_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown6", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown7 setters, matching those for lblCustomDropdown1 except for the column
    ''' name.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_Equals(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_lblCustomDropdown7_Contains(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown7_StartsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown7_EndsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_lblCustomDropdown7_EqualsNoCase(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' For example, ("Red", "EW") adds an EndsWith criterion with True, and ("Red", "ENC") adds
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown7", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on lblCustomDropdown7. It reads values.Count directly, so the caller must supply a
    ''' list object.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown7_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim myCriteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            myCriteria.colname = "lblCustomDropdown7"
            myCriteria.op = DataqueryOps.InQuery

            myCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_lblCustomDropdown7_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown7", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_lblCustomDropdown7_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown7", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' lblCustomDropdown8 has only the Equals, Contains, StartsWith and EndsWith setters. It has no
    ''' EqualsNoCase, option dispatcher, IN list or null setters.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_Equals(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The value passes only if it is not Nothing and not blank after Trim. It then goes to
    ''' AddCriteria with Contains and True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_Contains(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith filter on lblCustomDropdown8, using the same guard and the same True fifth
    ''' argument as the Contains setter.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_StartsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Final setter: an EndsWith filter on lblCustomDropdown8. Blank or Nothing input leaves the
    ''' query unchanged.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown8_EndsWith(ByVal value As String)
        If IsNothing(value) Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("lblCustomDropdown8", value, "String", DataqueryOps.EndsWith, True)
    End Sub

End Class
