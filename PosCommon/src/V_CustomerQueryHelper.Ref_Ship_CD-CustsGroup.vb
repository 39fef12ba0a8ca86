' Adds filter criteria for customer view columns to the query object held by the base class. Each
' value-based method first checks the caller's input. If the input passes, the method hands a
' column name, the value, a type tag ("String" or "Decimal") and an operator to
' m_DataQuery.AddCriteria; otherwise it does nothing. String columns get equals, contains,
' starts-with, ends-with and no-case equals methods, plus a dispatcher that picks one of these
' from a short option code. Numeric columns get guarded equals and greater-than methods. The
' IN_List methods instead fill a DataQueryCriteria taken from the DataQuery property.
Option Explicit On
Option Strict On
Imports GalriVik


Partial Public Class V_CustomerQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "DataQuery Queries"

#Region "Ref_Ship_CD Queries"

    ''' <summary>
    ''' Picks a string match operator for Ref_Ship_CD from a short option code: "C" is contains, "E"
    ''' or empty is plain equals, "SW" is starts-with, "EW" is ends-with and "ENC" is equals with
    ''' the trailing True argument. Any other code, such as "X", matches no branch, so nothing is
    ''' added and no error is raised.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD(ByVal value As String, ByVal QueryOption As String)
        ' A value of Nothing, "" or only spaces such as "   " adds no criterion. Trim is used only
        ' for this test, so " AB " reaches AddCriteria with its spaces kept. Nothing is tested
        ' first so that Trim is never called on a null reference.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                ' The trailing True argument here is the same one passed by the SW, EW and ENC
                ' branches; only the E branch leaves it out.
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' VB's = on strings treats Nothing as equal to String.Empty, so a QueryOption of
                ' Nothing or "" lands here and gets the equals form without the True argument.
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' String.Empty is already taken by the E branch above, so only "ENC" reaches this
                ' line.
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion for Ref_Ship_CD from a list such as {"A1", "B2"}. Unlike the other
    ''' methods it does not call AddCriteria; it sets the column, operator and values on a
    ''' DataQueryCriteria obtained from DataQuery.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. A list of Nothing throws NullReferenceException here,
        ' because Count is read without a null check. Items are not trimmed, and blank entries are
        ' not removed.
        If (values.Count > 0) Then
            ' NewQueryCriteria is called through the DataQuery property rather than m_DataQuery;
            ' the three assignments below are all the setup this criterion gets in this method.
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Ref_Ship_CD"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Runs on every call, with no caller input to guard. String.Empty fills the value argument,
    ''' and "String" is the type tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Ship_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same shape as the IsNull method with the operator swapped; it is also unconditional.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Ship_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ref_Customer_CD Queries"

    ''' <summary>
    ''' Plain equals on Ref_Customer_CD with the same blank-value guard as the dispatcher below. It
    ''' matches option "E" of SetWhere_Ref_Customer_CD and differs from the EqualsNoCase method only
    ''' by omitting the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Equivalent to option "C" of the dispatcher; a value of "  " adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as the Equals method but with True as the fifth argument, matching option
    ''' "ENC" of the dispatcher.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the Ref_Ship_CD dispatcher with the column name changed. For value "K10" and option
    ''' "SW" it adds a starts-with criterion with True; an unrecognised option adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN pattern as for Ref_Ship_CD. An empty list leaves the query untouched, and a Nothing
    ''' list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Ref_Customer_CD"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL test on Ref_Customer_CD, using String.Empty as the value argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Customer_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ref_Customer_Name_TX Queries"

    ''' <summary>
    ''' Equals on the name column. A value like "Smith " is passed with its trailing space, because
    ''' trimming is used only in the blank check.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True argument; the same call is made by option "ENC" of the
    ''' dispatcher below.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for the name column with the same branch order as the other dispatchers. "C" with
    ''' "ann" adds a contains criterion, while "" adds plain equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for the name column. Items go in as given, so names differing only in spacing
    ''' count as separate values.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Ref_Customer_Name_TX"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Customer_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Customer_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "TT_Employee_ID Queries"

    ''' <summary>
    ''' Numeric equals for TT_Employee_ID. The value must be non-blank, pass IsNumeric and be
    ''' non-zero as a Double: "42" is added as 42D with tag "Decimal", while "0", "0.0", "abc" and
    ''' "" add nothing. AndAlso short-circuits, so CDbl never runs on a non-numeric string, where it
    ''' would throw.
    ''' </summary>
    Public Sub SetWhere_TT_Employee_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CType turns the string into a Decimal before AddCriteria, unlike the GreaterThan
            ' method, which passes the raw string.
            Me.m_DataQuery.AddCriteria("TT_Employee_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this has no zero check, so "0" adds a greater-than-"0" criterion. The value
    ''' stays a String even though the type tag is "Decimal".
    ''' </summary>
    Public Sub SetWhere_TT_Employee_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("TT_Employee_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list holds strings even though the column is tagged "Decimal" elsewhere. Items get no
    ''' IsNumeric check, so {"5", "x"} is stored as given.
    ''' </summary>
    Public Sub SetWhere_TT_Employee_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "TT_Employee_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IS NULL on a numeric column still passes String.Empty as the value, with "Decimal" as the
    ''' type tag.
    ''' </summary>
    Public Sub SetWhere_TT_Employee_ID_IsNull()
        Me.m_DataQuery.AddCriteria("TT_Employee_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_TT_Employee_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("TT_Employee_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "StoreLiveCloud_Cust_ID Queries"

    ''' <summary>
    ''' Same guards as the TT_Employee_ID equals method: "1001" is added as 1001D, and "0" or a
    ''' non-numeric string adds nothing.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Cust_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("StoreLiveCloud_Cust_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "-3" passes IsNumeric and is added as the string "-3"; no zero or sign check is made.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Cust_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("StoreLiveCloud_Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for StoreLiveCloud_Cust_ID built from unconverted strings; an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Cust_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "StoreLiveCloud_Cust_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_StoreLiveCloud_Cust_ID_IsNull()
        Me.m_DataQuery.AddCriteria("StoreLiveCloud_Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL with type tag "Decimal".
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Cust_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("StoreLiveCloud_Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "lblCustomText29 Queries"

    ''' <summary>
    ''' Equals on lblCustomText29, treated as a String column with the usual blank-value guard.
    ''' </summary>
    Public Sub SetWhere_lblCustomText29_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_lblCustomText29_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_lblCustomText29_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_lblCustomText29_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True argument, the same call as option "ENC" of the dispatcher
    ''' below.
    ''' </summary>
    Public Sub SetWhere_lblCustomText29_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and branch order as the other dispatchers: "EW" with "xyz" adds an
    ''' ends-with criterion, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomText29(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("lblCustomText29", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for lblCustomText29; the same NullReferenceException applies if values is
    ''' Nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomText29_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "lblCustomText29"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_lblCustomText29_IsNull()
        Me.m_DataQuery.AddCriteria("lblCustomText29", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_lblCustomText29_IsNotNull()
        Me.m_DataQuery.AddCriteria("lblCustomText29", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Jira_Account_ID Queries"

    ''' <summary>
    ''' Jira_Account_ID uses the string operator set, not the numeric one, so no IsNumeric or zero
    ''' check applies and "0" is accepted as a filter value.
    ''' </summary>
    Public Sub SetWhere_Jira_Account_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Jira_Account_ID_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Jira_Account_ID_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Jira_Account_ID_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with True, matching option "ENC" of the Jira_Account_ID dispatcher.
    ''' </summary>
    Public Sub SetWhere_Jira_Account_ID_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Jira_Account_ID; option "E" and an empty or Nothing option both give the
    ''' equals form without True.
    ''' </summary>
    Public Sub SetWhere_Jira_Account_ID(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Jira_Account_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for Jira_Account_ID with the strings stored as given.
    ''' </summary>
    Public Sub SetWhere_Jira_Account_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Jira_Account_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Jira_Account_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Jira_Account_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Jira_Account_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Jira_Account_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Display_Note_YN Queries"

    ''' <summary>
    ''' The value is not limited to any fixed set: "Y", "N" or any other non-blank string is added
    ''' as given.
    ''' </summary>
    Public Sub SetWhere_Display_Note_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on a short flag column: "Y" matches any stored value that contains "Y".
    ''' </summary>
    Public Sub SetWhere_Display_Note_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Display_Note_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Display_Note_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Display_Note_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Display_Note_YN with the same branch rules as the other dispatchers.
    ''' </summary>
    Public Sub SetWhere_Display_Note_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Display_Note_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for Display_Note_YN, for example {"Y", "N"}; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Display_Note_YN_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Display_Note_YN"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IS NULL on Display_Note_YN with String.Empty as the value argument.
    ''' </summary>
    Public Sub SetWhere_Display_Note_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Display_Note_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Display_Note_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Display_Note_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Admin_Store_ID Queries"

    ''' <summary>
    ''' Numeric equals for Admin_Store_ID: "7" becomes 7D, while "0" and blank or non-numeric input
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Admin_Store_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Admin_Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero check: "0" adds Admin_Store_ID greater than "0", with the value left as a string.
    ''' </summary>
    Public Sub SetWhere_Admin_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Admin_Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list for Admin_Store_ID; items are not checked as numbers before being stored.
    ''' </summary>
    Public Sub SetWhere_Admin_Store_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim Criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Admin_Store_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Admin_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Admin_Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL with type tag "Decimal".
    ''' </summary>
    Public Sub SetWhere_Admin_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Admin_Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "CustsGroup Queries"

    ''' <summary>
    ''' Plain equals on CustsGroup with the usual blank-value guard; a whitespace-only value adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_CustsGroup_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_CustsGroup_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_CustsGroup_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_CustsGroup_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True argument, as made by option "ENC" below.
    ''' </summary>
    Public Sub SetWhere_CustsGroup_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Last dispatcher, with the same option codes: "C", "E" or empty, "SW", "EW" and "ENC". Any
    ''' other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_CustsGroup(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because the empty option is handled by the E
                ' branch above.
                Me.m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

#End Region

#End Region

End Class
