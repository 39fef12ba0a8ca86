' Builds the filter conditions for a report query over general-ledger entries, one condition per
' call, on the DataQuery inherited from BaseQueryHelper. Each public method tests one column of
' the report view: equality, greater-than, an IN list, null tests, string matching, or date
' ranges. Callers chain as many calls as they need before the query runs, and every call appends
' to the same shared m_DataQuery. Most methods guard their input first, so a Nothing, blank,
' non-numeric or non-date value quietly adds no condition and does not raise an error. Simple
' conditions go through AddCriteria. Grouped, IN-list and date conditions fill in the criterion
' object returned by NewQueryCriteria.
Imports System
Imports System.Collections.Generic
Imports GalriVik

Public Class V_GLEntriesReportQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Matches a department on either side of the entry. It adds two criteria for the same value,
    ''' one on the debit department column and one on the credit department column. Unlike the
    ''' single-column Equals methods further down, a value of 0 is not skipped here. The value also
    ''' stays a string and is not converted to Decimal. A Nothing, empty or non-numeric value adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Or_Credit_Accounting_Dept_ID_Equals(ByVal value As String)
        If Not String.IsNullOrEmpty(value) Then
            If IsNumeric(value) Then
                ' The first criterion opens a parenthesis and carries the Or condition. The second
                ' closes the parenthesis and carries And. For a value of "7", the pair reads as
                ' (debit department = 7 or credit department = 7), and this group is then joined
                ' with And to whatever follows.
                Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                dqc.colname = "Debit_Accounting_Dept_ID"
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.value = value
                dqc.StartParen = True
                dqc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                ' Filling in the objects returned by NewQueryCriteria is all the work this method
                ' does. Neither object is passed to AddCriteria afterwards.
                Dim dqc2 As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                dqc2.colname = "Credit_Accounting_Dept_ID"
                dqc2.op = GalriVik.DataqueryOps._Equals
                dqc2.value = value
                dqc2.EndParen = True
                dqc2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared pattern for numeric equality. It returns when the value is Nothing or only
    ''' whitespace, then checks that IsNumeric accepts it. For example, "  " adds nothing, "abc"
    ''' adds nothing, and "42" adds Accounting_Entry_ID = 42 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            ' A zero value is read as "no filter", not as a search for zero. For example, "0" or
            ' "0.00" gives CDbl = 0, so the method returns without adding a criterion.
            If CDbl(value) = 0 Then Return
            ' CType turns the text into a Decimal before it is stored, so the criterion holds a
            ' number rather than the original text.
            m_DataQuery.AddCriteria("Accounting_Entry_ID", CType(value, System.Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals method, zero is kept, so "0" adds Accounting_Entry_ID &gt; 0. The value is
    ''' passed through as the original string, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Entry_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN condition from a fixed list of values. Callers must pass a list object, not
    ''' Nothing, because Count is read before anything else. An empty list adds no condition. The
    ''' values are not checked to be numeric.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is created through NewQueryCriteria and then filled in. It is never
            ' handed to AddCriteria, so this object is the only link between the list and the
            ' query.
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Accounting_Entry_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null tests need no operand, so String.Empty is passed only to fill the value argument. The
    ''' "Decimal" type tag matches the other calls on this column.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Entry_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Entry_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Entry_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rules as Accounting_Entry_ID: blank, non-numeric or zero input adds nothing, and other
    ''' numbers are converted to Decimal. For example, "15" adds Debit_ID = 15.
    ''' </summary>
    Public Sub SetWhere_Debit_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Debit_ID", CType(value, System.Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negative numbers, since only IsNumeric is checked. For example, "-1" adds
    ''' Debit_ID &gt; -1.
    ''' </summary>
    Public Sub SetWhere_Debit_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Debit_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Debit_ID. An empty list adds nothing, and each entry in the list is used as
    ''' given.
    ''' </summary>
    Public Sub SetWhere_Debit_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Debit_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Debit_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Debit_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact string match with no fifth argument to AddCriteria. The EqualsNoCase variant differs
    ''' from this one only by passing True. A value made only of spaces adds nothing, but a value
    ''' with padding is stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth argument to
    ''' AddCriteria. Among the string operators, only plain Equals leaves it out.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Debit_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Debit_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Debit_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Chooses the string operator from a short code: "C" for Contains, "E" for Equals, "SW" for
    ''' StartsWith, "EW" for EndsWith, and "ENC" for EqualsNoCase. Any other code, such as "X", adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        ' The first branch that matches wins, so each code maps to exactly one operator.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on the debit name text. Matching is on whole values, with no wildcard handling in
    ''' this method.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Debit_Name_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty is only a filler for the operand, which null tests do not use.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Debit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same string pattern as Debit_Name_TX, applied to Debit_Link_TX. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Link_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The True flag is passed here, as in the other non-exact string operators.
    ''' </summary>
    Public Sub SetWhere_Debit_Link_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Debit_Link_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Debit_Link_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Debit_Link_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Debit_Name_TX. For example, ("abc", "SW") adds
    ''' Debit_Link_TX StartsWith "abc", and ("abc", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Link_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Debit_Link_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on Debit_Link_TX. An empty list adds no condition.
    ''' </summary>
    Public Sub SetWhere_Debit_Link_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Debit_Link_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Debit_Link_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Link_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Debit_Link_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Link_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Credit side of the numeric Equals pattern. For example, "0" adds nothing, while "3.5" adds
    ''' Credit_ID = 3.5 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Credit_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Credit_ID", CType(value, System.Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so "0" adds Credit_ID &gt; 0. This is the opposite of the Equals
    ''' method just above.
    ''' </summary>
    Public Sub SetWhere_Credit_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Credit_ID. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Credit_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Credit-side copy of the name-text methods. Each one returns early on Nothing or
    ''' whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same code table as the debit name: C, E, SW, EW and ENC. Nothing or "" as the code means
    ''' plain Equals.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on Credit_Name_TX. An empty list adds no condition.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Credit_Name_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Credit link text uses the same string operators as the other text columns in this class.
    ''' </summary>
    Public Sub SetWhere_Credit_Link_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Credit_Link_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Credit_Link_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Credit_Link_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Credit_Link_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' For example, ("ref", "EW") adds Credit_Link_TX EndsWith "ref". An unknown code leaves the
    ''' query unchanged.
    ''' </summary>
    Public Sub SetWhere_Credit_Link_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Credit_Link_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on Credit_Link_TX. The list must not be Nothing, because Count is read first.
    ''' </summary>
    Public Sub SetWhere_Credit_Link_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Credit_Link_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_Link_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Link_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Link_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Link_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because zero is skipped, an amount of exactly 0 cannot be matched through this method; "0"
    ''' adds no criterion. SetWhere_Amnt_NR_IsNull and the IN list remain available on this column.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Amnt_NR", CType(value, System.Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' For example, "100" adds Amnt_NR &gt; 100 with the value kept as the string "100". Zero and
    ''' negative values are allowed.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list of amounts, passed as strings and not parsed.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Amnt_NR"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Matches the debit department only, with the zero skip and Decimal conversion of the other
    ''' Equals methods. Use the combined Debit_Or_Credit method at the top of the class to match
    ''' either side.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CType(value, System.Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the debit department. Any numeric text is accepted, including "0".
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Debit_Accounting_Dept_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Debit department name text, with the same guards and operators as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Debit_Dept_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Debit_Dept_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Debit_Dept_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Debit_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option codes as the other dispatch methods. For example, ("Sales", "C") adds
    ''' Debit_Dept_Name_TX Contains "Sales" with the True flag.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    Public Sub SetWhere_Debit_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Debit_Dept_Name_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Debit_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Credit department equality. For example, "4" adds Credit_Accounting_Dept_ID = 4, and "0"
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", CType(value, System.Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the credit department. Only IsNumeric is checked.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Credit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Credit_Accounting_Dept_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Credit department name text. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Credit_Dept_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Credit_Dept_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Credit_Dept_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Credit_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option codes as the other dispatch methods. For example, (value, Nothing) is treated
    ''' like "E".
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    Public Sub SetWhere_Credit_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Credit_Dept_Name_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact equality on Entry_DT. It does not set TruncDate, unlike SetWhere_Entry_DT_DateTrunc
    ''' and the Range methods. A value that IsDate rejects, such as "tomorrow", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Entry_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Entry_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Picks the condition from which inputs parse as dates. If both parse, it adds Between Start
    ''' and End. If only the start parses, it adds Equals on the start. If the start does not parse,
    ''' it adds nothing. TruncDateField is copied onto whichever criterion is built.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only the start is guarded against Nothing or blank. A blank start ends the call even
        ' when EndValue is a valid date.
        If StartValue Is Nothing Then Return
        If StartValue.Trim = String.Empty Then Return
        ' The start is passed to dqc.value and the end to dqc.Endvalue in the order given, with no
        ' check that the start comes before the end.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dqc.colname = "Entry_DT"
            dqc.value = CDate(StartValue)
            dqc.Endvalue = CDate(EndValue)
            dqc.op = DataqueryOps.Between
            dqc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dqc.colname = "Entry_DT"
            dqc.value = CDate(StartValue)
            dqc.op = DataqueryOps._Equals
            dqc.TruncDate = TruncDateField
            dqc.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Equality on a single date with TruncDate fixed to True. It builds the same criterion as the
    ''' Range method's start-only branch when that branch runs with the default flag.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsDate(value) = True Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dqc.colname = "Entry_DT"
            dqc.value = CDate(value)
            dqc.op = DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than a String, so there is no Nothing, blank or IsDate check. Every call
    ''' adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Entry_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Like GreaterThan, the Date parameter is used directly, so every call adds Entry_DT &lt;
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Entry_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on the date column. String.Empty fills the unused value, and the column is tagged
    ''' "DateTime".
    ''' </summary>
    Public Sub SetWhere_Entry_DT_IsNull()
        m_DataQuery.AddCriteria("Entry_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Entry_DT_IsNotNull()
        m_DataQuery.AddCriteria("Entry_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Batch equality. Zero means "no filter", and any other number is converted to Decimal. For
    ''' example, "9" adds Accounting_Batch_ID = 9.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Accounting_Batch_ID", CType(value, System.Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Batch greater-than. The value is passed on as the original string, so "0" adds
    ''' Accounting_Batch_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If value.Trim = String.Empty Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Accounting_Batch_ID, filled through NewQueryCriteria like the other list methods.
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Accounting_Batch_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null and not-null tests on the batch column. Like the other null tests, they pass
    ''' String.Empty and add a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


End Class
