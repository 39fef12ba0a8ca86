' Builds the WHERE criteria for invoice queries by adding filters to the query object that
' m_DataQuery and DataQuery refer to, one public setter per column and match style. String columns
' have equals, contains, starts-with, ends-with and no-case equals setters, and most also have a
' dispatcher driven by an option code, an IN-list setter and null tests. Decimal columns have
' equals, greater-than, IN-list and null setters. Blank or unusable input is skipped without
' error, so a caller can pass every raw form value and only filled ones narrow the query. Criteria
' pile up in call order, and nothing here removes one.
Imports GalriVik

Partial Public Class InvoiceQueryHelper
    Inherits BaseQueryHelper

#Region "Where clauses"

    ''' <summary>
    ''' Adds an exact-match criterion on TaxProviderUpdated_YN with only four AddCriteria arguments,
    ''' unlike the other string setters here, which pass a trailing True.
    ''' </summary>
    Public Sub SetWhere_TaxProviderUpdated_YN_Equals(ByVal value As String)
        ' Nothing is tested before Trim, and AndAlso short-circuits, so a null value is skipped
        ' without a NullReferenceException. A whitespace-only value such as "   " is also skipped.
        ' A value like "  Y " passes the test and is sent untrimmed, spaces included, because Trim
        ' is used only for the check.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match, passing True as the fifth AddCriteria argument, as the StartsWith, EndsWith
    ''' and EqualsNoCase variants also do.
    ''' </summary>
    Public Sub SetWhere_TaxProviderUpdated_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_TaxProviderUpdated_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TaxProviderUpdated_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_TaxProviderUpdated_YN_Equals only by the trailing True argument; the
    ''' column and the _Equals operator are the same.
    ''' </summary>
    Public Sub SetWhere_TaxProviderUpdated_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short option code: "C" is contains, "E" or empty is equals, "SW"
    ''' is starts-with, "EW" is ends-with and "ENC" is equals with the trailing True. The value
    ''' check runs first, so a blank value adds nothing whatever the code is, and an unrecognised
    ''' code such as "X" also adds nothing.
    ''' </summary>
    Public Sub SetWhere_TaxProviderUpdated_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TaxProviderUpdated_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion from a fixed list instead of calling AddCriteria. values is not
    ''' null-checked, so Nothing throws a NullReferenceException at Count, and an empty list returns
    ''' without creating anything.
    ''' </summary>
    Public Sub SetWhere_TaxProviderUpdated_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from NewQueryCriteria on the DataQuery property rather than from
            ' m_DataQuery.AddCriteria, and its column, operator and values are then set field by
            ' field.
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "TaxProviderUpdated_YN"
            dqc.op = DataqueryOps.InQuery
            ' The list is handed over as given; its entries are not trimmed or checked, so blank
            ' strings inside it stay in the IN values.
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input. String.Empty fills AddCriteria's value argument because no caller value
    ''' exists for a null test.
    ''' </summary>
    Public Sub SetWhere_TaxProviderUpdated_YN_IsNull()
        m_DataQuery.AddCriteria("TaxProviderUpdated_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Calling both the IsNull and IsNotNull setters for one column adds both criteria, since
    ''' neither checks what is already present.
    ''' </summary>
    Public Sub SetWhere_TaxProviderUpdated_YN_IsNotNull()
        m_DataQuery.AddCriteria("TaxProviderUpdated_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Decimal equality needs a non-blank, IsNumeric value whose CDbl is nonzero. So "0" or "0.00"
    ''' adds nothing, while "12.50" adds 12.5 as a Decimal. IsNumeric is checked before CDbl, and
    ''' AndAlso stops at the first false test, so text like "abc" is rejected before any conversion
    ''' is attempted.
    ''' </summary>
    Public Sub SetWhere_TaxProviderExemptID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            ' Sends the converted Decimal, not the raw string, together with the type name
            ' "Decimal".
            m_DataQuery.AddCriteria("TaxProviderExemptID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the equals setter, zero is accepted here, so "0" adds a criterion. The raw string is
    ''' passed rather than a converted number.
    ''' </summary>
    Public Sub SetWhere_TaxProviderExemptID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("TaxProviderExemptID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Built the same way as the TaxProviderUpdated_YN IN list. The entries stay strings even
    ''' though the other TaxProviderExemptID setters register the type "Decimal", and none of them
    ''' is tested with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_TaxProviderExemptID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "TaxProviderExemptID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The type name "Decimal" is passed even though the value argument is String.Empty.
    ''' </summary>
    Public Sub SetWhere_TaxProviderExemptID_IsNull()
        m_DataQuery.AddCriteria("TaxProviderExemptID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_TaxProviderExemptID_IsNotNull()
        m_DataQuery.AddCriteria("TaxProviderExemptID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Fin_Charge_Inv_TX gets the same string setter family as TaxProviderUpdated_YN, with the same
    ''' handling of null, whitespace-only and untrimmed values.
    ''' </summary>
    Public Sub SetWhere_Fin_Charge_Inv_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Fin_Charge_Inv_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Fin_Charge_Inv_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Fin_Charge_Inv_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Fin_Charge_Inv_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option-code mapping as SetWhere_TaxProviderUpdated_YN: an empty or Nothing
    ''' code picks plain equals, and an unknown code leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Fin_Charge_Inv_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws at Count, and an empty list returns without creating a criterion.
    ''' </summary>
    Public Sub SetWhere_Fin_Charge_Inv_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Fin_Charge_Inv_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Uses the same String.Empty placeholder and "String" type name as the other string-column
    ''' null tests.
    ''' </summary>
    Public Sub SetWhere_Fin_Charge_Inv_TX_IsNull()
        m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Fin_Charge_Inv_TX_IsNotNull()
        m_DataQuery.AddCriteria("Fin_Charge_Inv_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' PrePayments equality also treats zero as "no filter": "0" is skipped, while "-5" passes
    ''' because CDbl gives -5, a nonzero value.
    ''' </summary>
    Public Sub SetWhere_PrePayments_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("PrePayments", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any IsNumeric string, including "0" or a negative number, adds a greater-than criterion with
    ''' the untouched text.
    ''' </summary>
    Public Sub SetWhere_PrePayments_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("PrePayments", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN list is the only PrePayments setter here that passes a zero through, because it does
    ''' no numeric or zero filtering.
    ''' </summary>
    Public Sub SetWhere_PrePayments_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "PrePayments"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_PrePayments_IsNull()
        m_DataQuery.AddCriteria("PrePayments", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_PrePayments_IsNotNull()
        m_DataQuery.AddCriteria("PrePayments", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' An exact zero cannot be requested through this setter; a list containing "0" passed to
    ''' SetWhere_PaymentTotal_IN_List is the only way shown here.
    ''' </summary>
    Public Sub SetWhere_PaymentTotal_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("PaymentTotal", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, so "0" adds a greater-than-zero criterion rather than being skipped as the
    ''' equals setter would skip it.
    ''' </summary>
    Public Sub SetWhere_PaymentTotal_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("PaymentTotal", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_PaymentTotal_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "PaymentTotal"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The type name "Decimal" matches the other PaymentTotal setters, with String.Empty standing
    ''' in for the value.
    ''' </summary>
    Public Sub SetWhere_PaymentTotal_IsNull()
        m_DataQuery.AddCriteria("PaymentTotal", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_PaymentTotal_IsNotNull()
        m_DataQuery.AddCriteria("PaymentTotal", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SalePerson uses the string pattern: plain equals takes four arguments, and the other match
    ''' styles add the trailing True.
    ''' </summary>
    Public Sub SetWhere_SalePerson_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_SalePerson_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_SalePerson_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_SalePerson_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_SalePerson_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example: ("Ann", "SW") adds a StartsWith criterion with True, ("Ann", "") adds plain equals,
    ''' and ("   ", "C") adds nothing, because the value check comes before the option is read.
    ''' </summary>
    Public Sub SetWhere_SalePerson(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list's strings become the IN values with no blank check, unlike the single-value
    ''' SalePerson setters.
    ''' </summary>
    Public Sub SetWhere_SalePerson_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "SalePerson"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_SalePerson_IsNull()
        m_DataQuery.AddCriteria("SalePerson", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SalePerson_IsNotNull()
        m_DataQuery.AddCriteria("SalePerson", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Card_Name_TX follows the same string-setter rules: a whitespace-only value is skipped, and
    ''' any other value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same column and operator as SetWhere_Card_Name_TX_Equals; only the trailing True differs.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes map as for SalePerson. The earlier "E" branch absorbs both empty and Nothing
    ''' codes, and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' No criterion is created for an empty list, so calling this with nothing selected leaves the
    ''' query unchanged.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Card_Name_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Card_TX has the same setter family, with the same blank-skip guard.
    ''' </summary>
    Public Sub SetWhere_Card_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the same codes: "C", "E" or empty, "SW", "EW" and "ENC". Codes are matched
    ''' with VB's string =, so "sw" is not treated as "SW" unless the project's Option Compare
    ''' setting makes the comparison case-insensitive.
    ''' </summary>
    Public Sub SetWhere_Card_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Throws on a Nothing list before anything is built, since Count is read directly.
    ''' </summary>
    Public Sub SetWhere_Card_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Card_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Card_TX_IsNull()
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' ShipVia string filters skip Nothing and whitespace-only input before AddCriteria is reached.
    ''' </summary>
    Public Sub SetWhere_ShipVia_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_ShipVia_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_ShipVia_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_ShipVia_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_ShipVia_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' ("UPS", "EW") adds an EndsWith criterion with True, and ("UPS", "E") adds the four-argument
    ''' equals form.
    ''' </summary>
    Public Sub SetWhere_ShipVia(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The IN criterion for ShipVia is built field by field like the others, through
    ''' DataQuery.NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_ShipVia_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "ShipVia"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_ShipVia_IsNull()
        m_DataQuery.AddCriteria("ShipVia", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ShipVia_IsNotNull()
        m_DataQuery.AddCriteria("ShipVia", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Terms_Name_TX has the equals, contains, starts-with, ends-with and no-case setters, each
    ''' skipping blank input in the same way.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Terms_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Terms_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Terms_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as the Terms_Name_TX equals setter except for the trailing True argument to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

#End Region

End Class
