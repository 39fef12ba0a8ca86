''' <summary>
''' Builds filter criteria for a query over accounting transfer rows by adding them to the query
''' object inherited from GalriVik.BaseQueryHelper, with one public method per column and
''' comparison. Each call adds at most one criterion. It adds none when the input is blank, not
''' numeric, zero for a numeric Equals, or an empty list, so callers can pass raw screen values and
''' unset fields simply drop out. Numeric columns get Equals, GreaterThan, IN-list and null checks.
''' Text columns also get Contains, StartsWith, EndsWith, a no-case Equals and a dispatcher that
''' picks one of these from a short option code. The class keeps no state of its own: everything
''' accumulates in m_DataQuery/DataQuery from the base, and the shown code does not require the
''' calls to come in any order.
''' </summary>
Public Class V_AccountingTransferQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' The constructor adds nothing of its own. The base class's parameterless constructor runs
    ''' implicitly and sets up the query object that every method below writes into.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Keeps a row when its Accounting_Batch_ID is the batch of at least one Accounting_Entries row
    ''' whose Transfer_ID is in the list. One transfer therefore brings in every row of each batch
    ''' it touches, not only its own entries. The list must not be Nothing, because Count is read.
    ''' </summary>
    Public Sub SetWhereAccounting_Batch_Id_IN_Transfers(ByVal transferIDs As List(Of Integer))
        ' The IDs are joined with commas and placed straight into the IN (...) text below. For
        ' example, {12, 40, 7} becomes "12,40,7".
        ' An empty list becomes "NULL", so the sub-select stays valid and matches no row.
        Dim transferIDsStr = If(transferIDs.Count > 0, String.Join(",", transferIDs), "NULL")
        ' Nothing here keeps the object that NewQueryCriteria returns, so the filter works only
        ' through what that call records on DataQuery. The same holds for every IN_List method
        ' below.
        With DataQuery.NewQueryCriteria()
            .colname = "Accounting_Batch_ID"
            ' With InQuery and a NamedSubQuery, the column is tested against the rows the
            ' sub-select returns instead of against a fixed list.
            .op = GalriVik.DataqueryOps.InQuery
            ' The interpolated IDs are typed Integer, so the text inside IN (...) can only contain
            ' digits, minus signs and the joining commas.
            .NamedSubQuery = $"SELECT Accounting_Batch_ID FROM Accounting_Entries WHERE Transfer_ID IN ({transferIDsStr})"
        End With
    End Sub

    ''' <summary>
    ''' Adds an equality test on Debit_Accounting_Account_ID. Blank, whitespace-only and non-numeric
    ''' input add nothing, and so does any value equal to zero. For example, "25" becomes Decimal 25
    ''' and filters on = 25, "0.00" gives CDbl 0 and is skipped, and "abc" fails IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(ByVal value As String)
        ' The IsNot Nothing test must stay first: AndAlso short-circuits, so Trim is never called
        ' on Nothing.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If IsNumeric(value) Then
                ' The zero test uses Double, but the value sent is converted with CDec, so the
                ' criterion carries a Decimal and not the original text.
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, this accepts zero, so "0" filters on &gt; 0. The original string is passed
    ''' with the "Decimal" type tag instead of a converted number.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing, so every row still passes; the transfer filter above does the
    ''' opposite and matches no row. The strings go through unchecked, and nothing here tests
    ''' whether they are numeric for this numeric column.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Debit_Accounting_Account_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and adds the null test on every call, with the "Decimal" tag matching the
    ''' column's other filters.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same as the null test above but inverted; there is no guard, so each call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as the debit account Equals: blank, non-numeric or zero input adds nothing, and
    ''' "12" becomes a Decimal 12 equality test on Credit_Accounting_Account_ID.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative numbers are accepted here. For example, "-1" passes IsNumeric and is sent
    ''' unchanged as a greater-than bound.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A non-empty list is copied in by reference as StaticInValues. An empty list leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Credit_Accounting_Account_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unconditional, like every IsNull and IsNotNull method in this class.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Because zero is skipped, this method cannot look for an amount of exactly zero. A list
    ''' holding "0" passed to SetWhere_Amnt_NR_IN_List does add such a test. For example, "150.5"
    ''' passes all three checks and becomes Decimal 150.5.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' For example, "-5" is numeric, so it adds Amnt_NR &gt; -5, while "" or "x" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The amount strings reach the criterion as given, without the numeric check or the Decimal
    ''' conversion used by Equals.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Amnt_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Amnt_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The batch ID equality follows the same zero-means-no-filter rule. A batch ID of 0 can
    ''' therefore only be matched through the IN list or GreaterThan methods.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' No zero guard here, so "0" adds Accounting_Batch_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' This applies a fixed list of batch IDs, whereas SetWhere_Accounting_Batch_Id_IN_Transfers
    ''' derives the batch IDs from transfers through a sub-select.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Accounting_Batch_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Accounting_Batch_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text filters only reject Nothing and whitespace-only input. Non-blank input is passed
    ''' untrimmed, so " Y" keeps its leading space. Plain Equals passes no fifth argument, and that
    ''' is its only difference from EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument. Only plain Equals leaves it out.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' The same blank check applies as for Contains; only the operator changes.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same blank check applies as for Contains; only the operator changes.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to Equals except for the trailing True.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption: "C" means Contains, "E" or empty means Equals without the fifth
    ''' argument, "SW" means StartsWith, "EW" means EndsWith, and "ENC" means Equals with True. Any
    ''' other code adds nothing. VB's = treats Nothing as an empty string, so a Nothing option takes
    ''' the plain Equals branch.
    ''' </summary>
    Public Sub SetWhere_Imported_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Values are compared as given. An empty list adds nothing and the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Imported_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Imported_YN with the "String" tag on every call.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The inverse of the null test above, also added on every call.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Credit_Account_TX uses the same text rules: blank input is ignored and the value is sent
    ''' untrimmed with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, like the other pattern matches.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' The same blank guard applies; only the operator is StartsWith.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same blank guard applies; only the operator is EndsWith.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True that plain Equals leaves out.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_Imported_YN. For example, ("4010",
    ''' "SW") adds StartsWith and ("4010", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is a no-op rather than a match-nothing filter.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Credit_Account_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Credit_Account_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Credit_Name_TX text filters use the same blank-only guard, so names with inner or outer
    ''' spaces are sent exactly as typed.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, like the other pattern matches.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True that plain Equals leaves out.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The same option codes apply. Nothing or "" selects plain Equals, and an unknown code such as
    ''' "c" in lower case matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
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
        End If
    End Sub
    ''' <summary>
    ''' The list is attached as it is, and an empty list changes nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Credit_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Credit_Name_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Debit_Account_TX mirrors the credit account text filters, with the same blank guard and
    ''' untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, like the other pattern matches.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True that plain Equals leaves out.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatch table as the other text columns; a blank value returns before the
    ''' option is even read.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A non-empty list becomes StaticInValues; an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Debit_Account_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Debit_Account_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Debit_Name_TX follows the same text pattern as Credit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, like the other pattern matches.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True that plain Equals leaves out.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The option codes are compared as whole strings, so "S" or "SWX" matches no branch and the
    ''' call adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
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
        End If
    End Sub
    ''' <summary>
    ''' An empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Debit_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Debit_Name_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The department ID equality uses the numeric pattern. For example, "7" becomes Decimal 7,
    ''' while "0" or " " adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative values are allowed, and the text is sent unconverted with the "Decimal"
    ''' tag.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The strings are not checked for being numeric before they become StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Debit_Accounting_Dept_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Debit_Accounting_Dept_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same as the debit department Equals, applied to Credit_Accounting_Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' For example, "3" adds Credit_Accounting_Dept_ID &gt; 3, and "0" is kept as a valid bound.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing, so rows from every credit department remain.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Credit_Accounting_Dept_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Credit_Accounting_Dept_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Debit_Dept_TX uses the text pattern: only a blank value is skipped, and plain Equals sends
    ''' no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, like the other pattern matches.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True that plain Equals leaves out.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatcher as the other text columns; the empty option falls to plain Equals.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing; a non-empty one is attached by reference.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Debit_Dept_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Debit_Dept_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Credit_Dept_TX is the last text column and uses the same rules as Debit_Dept_TX.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, like the other pattern matches.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as Contains except for the operator.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True that plain Equals leaves out.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, ("North", "C") adds Contains, ("North", Nothing) adds plain Equals, and ("",
    ''' "C") adds nothing because the blank check runs first.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list leaves every Credit_Dept_TX value allowed.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Credit_Dept_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Credit_Dept_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test on every call, like the other IsNotNull methods.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
