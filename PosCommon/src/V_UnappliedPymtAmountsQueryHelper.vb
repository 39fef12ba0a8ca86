' Builds filter conditions on a data query inherited from BaseQueryHelper for five decimal
' columns: Sale_Dtl_ID, Sale_ID, Cust_ID, Pymt_Amnt_NR and Applied_Amnt_NR. Each column has the
' same five setters: equals, greater than, in list, is null and is not null. Callers call
' whichever setters they need, and each call adds its condition to the shared query object. Equals
' silently ignores blank, non-numeric and zero input. Greater than only rejects blank and
' non-numeric input.
Imports GalriVik

''' <summary>
''' m_DataQuery and MyBase.DataQuery both come from BaseQueryHelper, so every setter here works on
''' the query state the base class holds.
''' </summary>
Public Class V_UnappliedPymtAmountsQueryHelper
    Inherits BaseQueryHelper

#Region " SETWHERE METHODS "
    ''' <summary>
    ''' A value of "12.5" passes the blank and numeric checks and becomes Decimal 12.5 in the
    ''' criterion. A value of "0" or "0.00" adds nothing, so a zero ID cannot be matched through
    ''' this method.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' The Double is only used for the zero test. The criterion value is a separate
                ' CDec conversion of the original string.
                Dim fldValue As Double = CDbl(value)
                If fldValue <> 0 Then
                    m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, this method passes the original string rather than a converted number, typed
    ''' as "Decimal". It does not skip zero, so "0" adds a Sale_Dtl_ID &gt; 0 condition.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing because Count is read directly. An empty list adds nothing.
    ''' Entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from MyBase.DataQuery.NewQueryCriteria and is filled in field by
            ' field instead of going through AddCriteria like the other setters.
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Sale_Dtl_ID"
            crit.op = DataqueryOps.InQuery
            ' This assigns the caller's list by reference, so the criterion and the caller share
            ' the same List object.
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty fills the value argument because a null test has no operand. The "Decimal" type
    ''' tag matches the column's other setters.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sale_ID follows the same rules as Sale_Dtl_ID above: blank, non-numeric and zero input are
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                Dim fldValue As Double = CDbl(value)
                If fldValue <> 0 Then
                    m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trimmed copy is only used for the blank check. The untrimmed string is what gets
            ' stored.
            If IsNumeric(value) Then m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Sale_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sale_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Cust_ID equality uses the same zero skip, so "0" leaves the query unfiltered by customer
    ''' rather than matching customer zero.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                Dim fldValue As Double = CDbl(value)
                If fldValue <> 0 Then
                    m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Cust_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Cust_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' For a payment amount, the zero skip means an input of "0" adds no condition instead of
    ''' matching rows whose payment amount is zero.
    ''' </summary>
    Public Sub SetWhere_Pymt_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                Dim fldValue As Double = CDbl(value)
                If fldValue <> 0 Then
                    m_DataQuery.AddCriteria("Pymt_Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' A value of "0" here adds Pymt_Amnt_NR &gt; 0, which is how rows with a positive payment
    ''' amount can be selected.
    ''' </summary>
    Public Sub SetWhere_Pymt_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then m_DataQuery.AddCriteria("Pymt_Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Pymt_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Pymt_Amnt_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Pymt_Amnt_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Pymt_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Pymt_Amnt_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Pymt_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Applied_Amnt_NR equality also treats zero as no filter. A value of "25" adds Applied_Amnt_NR
    ''' = 25.
    ''' </summary>
    Public Sub SetWhere_Applied_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                Dim fldValue As Double = CDbl(value)
                If fldValue <> 0 Then
                    m_DataQuery.AddCriteria("Applied_Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' For example, "10" adds Applied_Amnt_NR &gt; 10, and a non-numeric string such as "abc" is
    ''' dropped without any error.
    ''' </summary>
    Public Sub SetWhere_Applied_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then m_DataQuery.AddCriteria("Applied_Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' As with the other list setters, the entries stay strings, and an empty list adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Applied_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Applied_Amnt_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Applied_Amnt_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Applied_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Several null and not-null setters can be called for different columns. Each call adds its
    ''' own condition to the same query.
    ''' </summary>
    Public Sub SetWhere_Applied_Amnt_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Applied_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
