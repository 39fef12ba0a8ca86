''' <summary>
''' Builds up filter conditions on the inherited m_DataQuery for debit and credit account,
''' department, batch, amount and imported-flag columns. Each public method adds one condition for
''' one column, so calling several ANDs or stacks them in whatever way the base query combines
''' criteria. Numeric ID and amount columns offer Equals, GreaterThan, an IN list and null checks,
''' and their Equals skips zero. Text columns offer Equals, Contains, StartsWith, EndsWith,
''' EqualsNoCase, a dispatcher keyed by a short option code, an IN list and null checks. Null or
''' whitespace-only input adds nothing, so callers can pass raw form values without checking them
''' first.
''' </summary>
Public Class V_AccountingInventoryCountQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds an exact-match condition on a decimal column from text input. The value passes only if
    ''' it is not Nothing, not blank after trimming and accepted by IsNumeric. It is then converted
    ''' with CDec, so "12" becomes the decimal 12 in the criterion.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits, so value.Trim is never reached when value is Nothing, and
        ' IsNumeric only runs on non-blank text; reordering these tests would let Trim raise a
        ' NullReferenceException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero counts as no selection. "0", "0.00" and "-0" all give CDbl = 0, so the method
            ' returns without adding any condition, and a row whose ID is zero cannot be matched
            ' through this method.
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            ' The value goes in as a Decimal, tagged "Decimal", and unlike GreaterThan it is not
            ' passed as the original string.
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a strictly-greater-than condition. Unlike Equals there is no zero check, so "0" does
    ''' add a "greater than 0" condition, and the untrimmed original string is passed rather than a
    ''' converted Decimal.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds an IN-list condition on the column. Nothing is converted or checked for being numeric:
    ''' the strings in values are used as given.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        ' values.Count is read directly, so passing Nothing raises a NullReferenceException, while
        ' an empty list silently adds no condition.
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            ' The criterion object comes from NewQueryCriteria on the base class's DataQuery
            ' rather than from AddCriteria; this method only sets its column name, operator and
            ' list of values.
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Debit_Accounting_Account_ID"
            dc.op = GalriVik.DataqueryOps.InQuery
            ' StaticInValues is given the caller's list object, so every string in it, such as "3"
            ' and "7", is offered as an IN value for the column.
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and always adds a condition; String.Empty fills the value argument because an
    ''' IS NULL test has nothing to compare against.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same as the IsNull method above but with the IsNotNull operator, so rows with any non-null
    ''' ID pass.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same pattern as the debit account Equals. For example "0" adds nothing, while "45" adds
    ''' Credit_Accounting_Account_ID = 45 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero guard here, so "0" still narrows the result to IDs above zero.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list leaves this column unfiltered, and a Nothing list throws at the Count check.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Credit_Accounting_Account_ID"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the condition, whatever has been set on this column before.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Because of the zero check below, an amount of exactly zero cannot be requested through this
    ''' method; "0.00" returns early without adding a condition.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' CDbl is used only for the zero test. For example "12.50" gives 12.5, not zero, and
            ' the later CDec keeps 12.50 as a decimal.
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' For example "-5" passes IsNumeric and adds Amnt_NR &gt; "-5", which includes zero amounts
    ''' that the Equals method cannot select.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Amount strings are put into the IN list as text, without the zero skip or numeric check the
    ''' single-value methods apply.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Amnt_NR"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds an IS NULL test on the amount column with no value needed.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Batch IDs follow the same rule: blank, non-numeric or zero input adds nothing, and "1001"
    ''' adds a Decimal 1001 match.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Non-numeric text such as "abc" fails IsNumeric and adds nothing, but "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any strings for the batch IN list; an empty list means no batch filter.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Accounting_Batch_ID"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds a batch-is-null condition.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text columns need only a non-blank value, with no IsNumeric test. The value is passed
    ''' untrimmed, so " Y" is compared with its leading space.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Same as Equals except for the Contains operator and the extra True argument passed to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on the imported flag. It uses the same blank guard, and True is again passed to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match; whitespace-only input such as "  " is rejected before reaching AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the Equals method only by the trailing True passed to AddCriteria, with the
    ''' same _Equals operator.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" Contains, "E" or empty Equals, "SW" StartsWith,
    ''' "EW" EndsWith, "ENC" Equals with True. Any other code, such as "X", matches no branch and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Imported_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' String = in Visual Basic treats Nothing as an empty string, so a QueryOption of
            ' Nothing falls to the Equals branch just like String.Empty.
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
    ''' IN list for the imported flag; for example a list holding "Y" and "N" selects both flag
    ''' values.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Imported_YN"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' A String-typed null check; like the decimal ones it needs no input and always adds the
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Imported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same text pattern as the imported flag: non-blank input is required, and the untrimmed value
    ''' is matched exactly.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on the credit account text, passing True as the extra AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Account_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Account_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as Equals; only the True argument differs.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option-code dispatcher: "SW" with "12" adds a StartsWith "12" condition, and an unknown
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' An empty list adds no credit account filter, and a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Credit_Account_TX"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null check on the credit account text.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the credit name; blank names add nothing, so an empty search box leaves the
    ''' column unfiltered.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the credit name; the value is not trimmed, so " Smith" keeps its leading space
    ''' in the pattern.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for the credit name, with the same code table and first-match order as the other
    ''' text columns.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' IN list over credit names, used as given.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Credit_Name_TX"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Credit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the debit account text, after the same non-blank guard.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Debit_Account_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Account_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Account_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Account_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table; "EW" with "00" adds an EndsWith "00" condition on the debit account text.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' An empty list leaves the debit account text unfiltered.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Debit_Account_TX"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Debit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the debit name, with no trimming of the value.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Debit_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for the debit name; "C" maps to Contains with True, and "E" or an empty option
    ''' maps to Equals.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' IN list for debit names; the list's strings are used as given.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Debit_Name_TX"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Debit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Debit department IDs use the numeric pattern, so "0" adds nothing and "7" adds a Decimal 7
    ''' match.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on the debit department, with no zero skip and the raw string passed.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list for debit departments; the strings are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Debit_Accounting_Dept_ID"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null check on the debit department, added without any input.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Credit department Equals, where zero input means no department filter.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' For example "3" adds Credit_Accounting_Dept_ID &gt; "3" without being converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds no credit department condition.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Credit_Accounting_Dept_ID"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the debit department text after the non-blank guard.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for the debit department text; codes other than C, E, SW, EW and ENC are ignored.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' IN list for debit department text.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Debit_Dept_TX"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the credit department text; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for the credit department text, following the same branch order as the other text
    ''' dispatchers, so empty or Nothing options take the plain Equals branch.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' An empty list leaves the credit department text unfiltered, and a Nothing list throws at
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then  ' we are assuming that if zero, we do not need it in the query
            Dim dc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dc.colname = "Credit_Dept_TX"
            dc.op = GalriVik.DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds an unconditional IS NULL test on the credit department text.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds an unconditional IS NOT NULL test on the credit department text.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
