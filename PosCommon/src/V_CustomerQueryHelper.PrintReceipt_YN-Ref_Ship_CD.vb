' Builds filter criteria on columns of a customer view for the query that the base class holds in
' m_DataQuery. Each setter checks its input, then registers one criterion naming the column, the
' value, a type tag ("String" or "Decimal") and an operator. The same set of methods repeats for
' each column: fixed-operator setters, a dispatcher that picks the operator from a short option
' code, an IN-list builder, and null and not-null tests. Each call adds to the same query object,
' so callers combine several setters on one helper before the query runs.
Imports GalriVik

Partial Public Class V_CustomerQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' A value that is Nothing, empty or only spaces adds no criterion and the call does nothing.
    ''' Otherwise the value goes through untrimmed, so " Y" is passed with its leading space.
    ''' </summary>
    Public Sub SetWhere_PrintReceipt_YN_StartsWith(ByVal value As String)
        ' The Is Nothing test must stay first. OrElse short-circuits, so value.Trim is never
        ' called on Nothing, which would otherwise raise a NullReferenceException.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Carries the trailing True flag. Every Contains, StartsWith and EndsWith setter and every
        ' EqualsNoCase setter in this class passes it, while the plain Equals setters leave it
        ' off.
        m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_PrintReceipt_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as a plain equality setter. The only difference in the call
    ''' is the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_PrintReceipt_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Maps QueryOption to an operator: "C" is contains, "E" or empty is plain equals, "SW" is
    ''' starts with, "EW" is ends with, "ENC" is equals with the True flag. Any other code, such as
    ''' "X", falls through every branch and adds nothing, without raising an error. A blank value
    ''' skips the choice entirely.
    ''' </summary>
    Public Sub SetWhere_PrintReceipt_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' values must not be Nothing, since reading values.Count on Nothing raises a
    ''' NullReferenceException. An empty list returns without building a criterion.
    ''' </summary>
    Public Sub SetWhere_PrintReceipt_YN_IN_List(ByVal values As List(Of String))

        If Not values.Count > 0 Then Exit Sub
        ' Unlike the other setters, this one does not call AddCriteria. It takes a criterion
        ' object from MyBase.DataQuery.NewQueryCriteria and sets only column, operator and the
        ' in-list values, with no type tag. Items in the list are not checked for blanks.
        Dim Criteria = MyBase.DataQuery.NewQueryCriteria
        Criteria.colname = "PrintReceipt_YN"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Has no input and no guard, so each call adds one criterion. String.Empty fills the value
    ''' argument because a null test compares against nothing.
    ''' </summary>
    Public Sub SetWhere_PrintReceipt_YN_IsNull()
        m_DataQuery.AddCriteria("PrintReceipt_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirrors the IsNull setter with IsNotNull. Calling both on one helper adds both criteria;
    ''' nothing here stops that.
    ''' </summary>
    Public Sub SetWhere_PrintReceipt_YN_IsNotNull()
        m_DataQuery.AddCriteria("PrintReceipt_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Web_Link_ID setters follow the same pattern as PrintReceipt_YN. Plain equality is the one
    ''' string operator sent without the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains adds the True flag like the other pattern setters. Blank input is dropped by the
    ''' shared guard.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Web_Link_ID_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Web_Link_ID_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Web_Link_ID_Equals only by the True flag passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Same option mapping as the other dispatchers. For example, ("abc", "SW") adds a Startswith
    ''' criterion, ("abc", "") or ("abc", Nothing) adds plain _Equals, and ("abc", "sw") matches no
    ''' branch under VB's default case-sensitive comparison.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same precondition as the other IN-list builders: a non-Nothing list. Zero items means no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As List(Of String))

        If Not values.Count > 0 Then Exit Sub
        Dim Criteria = MyBase.DataQuery.NewQueryCriteria
        Criteria.colname = "Web_Link_ID"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Card_No_Tx is tagged "String", so each operator here works on the column's text. Blank input
    ''' is ignored.
    ''' </summary>
    Public Sub SetWhere_Card_No_Tx_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Card_No_Tx_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Card_No_Tx_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Card_No_Tx_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Card_No_Tx_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Card_No_Tx. A blank value skips all branches, and an unknown option code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Card_No_Tx(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_No_Tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The list is handed to StaticInValues as received, with no trimming or blank filtering of its
    ''' items.
    ''' </summary>
    Public Sub SetWhere_Card_No_Tx_IN_List(ByVal values As List(Of String))

        If Not values.Count > 0 Then Exit Sub
        Dim Criteria = MyBase.DataQuery.NewQueryCriteria
        Criteria.colname = "Card_No_Tx"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Card_No_Tx_IsNull()
        m_DataQuery.AddCriteria("Card_No_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_No_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Card_No_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Card_Key_TX setters repeat the string pattern: a guard against Nothing or whitespace, then
    ''' one AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Card_Key_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Card_Key_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Card_Key_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Card_Key_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Card_Key_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Card_Key_TX. "E" and an empty or Nothing option both give plain equality
    ''' without the True flag.
    ''' </summary>
    Public Sub SetWhere_Card_Key_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_Key_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A Nothing list raises a NullReferenceException at the Count check; an empty list returns
    ''' quietly.
    ''' </summary>
    Public Sub SetWhere_Card_Key_TX_IN_List(ByVal values As List(Of String))

        If Not values.Count > 0 Then Exit Sub
        Dim Criteria = MyBase.DataQuery.NewQueryCriteria
        Criteria.colname = "Card_Key_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Card_Key_TX_IsNull()
        m_DataQuery.AddCriteria("Card_Key_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_Key_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_Key_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Card_Token_TX follows the same string pattern. Plain Equals sends no True flag.
    ''' </summary>
    Public Sub SetWhere_Card_Token_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Card_Token_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Card_Token_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Card_Token_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Card_Token_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Card_Token_TX. Only the five codes C, E, SW, EW and ENC, plus an empty or
    ''' Nothing option, add a criterion.
    ''' </summary>
    Public Sub SetWhere_Card_Token_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_Token_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the IN criterion through NewQueryCriteria, as for the other columns.
    ''' </summary>
    Public Sub SetWhere_Card_Token_TX_IN_List(ByVal values As List(Of String))

        If Not values.Count > 0 Then Exit Sub
        Dim Criteria = MyBase.DataQuery.NewQueryCriteria
        Criteria.colname = "Card_Token_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Card_Token_TX_IsNull()
        m_DataQuery.AddCriteria("Card_Token_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_Token_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_Token_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Card_Exp_TX is tagged "String" here, so a value such as "12" is passed as text, not as a
    ''' number or date.
    ''' </summary>
    Public Sub SetWhere_Card_Exp_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Card_Exp_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Card_Exp_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Card_Exp_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Card_Exp_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Card_Exp_TX. The same branch order means an empty option chooses plain
    ''' equality before the ENC test is ever evaluated.
    ''' </summary>
    Public Sub SetWhere_Card_Exp_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Card_Exp_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same IN-list rule as the other builders: the list must not be Nothing, and an empty list
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Card_Exp_TX_IN_List(ByVal values As List(Of String))

        If Not values.Count > 0 Then Exit Sub
        Dim Criteria = MyBase.DataQuery.NewQueryCriteria
        Criteria.colname = "Card_Exp_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Card_Exp_TX_IsNull()
        m_DataQuery.AddCriteria("Card_Exp_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_Exp_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_Exp_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The only column here tagged "Decimal" in its AddCriteria calls. Input passes three gates
    ''' before a criterion is added: not blank, numeric, and not zero.
    ''' </summary>
    Public Sub SetWhere_SalesPerson_User_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' IsNumeric rejects text such as "abc" before CDbl and CDec run. Without it, those
        ' conversions would throw InvalidCastException instead of quietly skipping.
        If Not IsNumeric(value) Then Exit Sub
        ' A numeric value equal to zero adds nothing, so an id of zero cannot be matched through
        ' this method. "0" and "0.00" both give CDbl 0 and exit here, while "-3" and "42" pass.
        If Not CDbl(value) <> 0 Then Exit Sub

        ' The value is converted with CDec before being passed, so "42" arrives as the Decimal 42,
        ' unlike the GreaterThan setter, which passes the text.
        m_DataQuery.AddCriteria("SalesPerson_User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is not rejected here. "0" adds a GreaterThan criterion, while "abc" is
    ''' dropped by IsNumeric.
    ''' </summary>
    Public Sub SetWhere_SalesPerson_User_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        ' Passes the original string, not a converted Decimal, although the type tag says
        ' "Decimal". Any conversion is left to AddCriteria.
        m_DataQuery.AddCriteria("SalesPerson_User_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The list holds strings even though the column is numeric, and no item is checked with
    ''' IsNumeric here.
    ''' </summary>
    Public Sub SetWhere_SalesPerson_User_ID_IN_List(ByVal values As List(Of String))

        If Not values.Count > 0 Then Exit Sub
        Dim Criteria = MyBase.DataQuery.NewQueryCriteria
        Criteria.colname = "SalesPerson_User_ID"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Null tests on this column keep the "Decimal" tag and use String.Empty for the unused value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_SalesPerson_User_ID_IsNull()
        m_DataQuery.AddCriteria("SalesPerson_User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SalesPerson_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("SalesPerson_User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Allow_BackOrders_YN setters repeat the string pattern. Blank input is ignored and plain
    ''' Equals omits the True flag.
    ''' </summary>
    Public Sub SetWhere_Allow_BackOrders_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Allow_BackOrders_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Allow_BackOrders_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Allow_BackOrders_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Allow_BackOrders_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Allow_BackOrders_YN, with the same code mapping and fall-through as the other
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Allow_BackOrders_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Allow_BackOrders_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Needs a non-Nothing list; an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Allow_BackOrders_YN_IN_List(ByVal values As List(Of String))

        If Not values.Count > 0 Then Exit Sub
        Dim Criteria = MyBase.DataQuery.NewQueryCriteria
        Criteria.colname = "Allow_BackOrders_YN"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Allow_BackOrders_YN_IsNull()
        m_DataQuery.AddCriteria("Allow_BackOrders_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Allow_BackOrders_YN_IsNotNull()
        m_DataQuery.AddCriteria("Allow_BackOrders_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Ship_CD setters follow the same string pattern. Plain equality passes the value without
    ''' the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains for Ref_Ship_CD adds the True flag. Whitespace-only input is dropped before
    ''' AddCriteria is called.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Equality with the True flag, otherwise identical to SetWhere_Ref_Ship_CD_Equals. The same
    ''' blank-input guard applies.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)

    End Sub


End Class
