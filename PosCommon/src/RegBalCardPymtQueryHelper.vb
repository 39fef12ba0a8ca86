' Collects filter criteria for a query over card-payment balance rows, turning string, numeric and
' date inputs into criteria on the inherited query object, and sets a default sort on Name_TX.
' Each setter handles one column and one operator. Blank, non-numeric or non-date input adds
' nothing, so callers can pass raw field values without checking them first. Numeric, text and
' null-check setters go through AddCriteria with a column name, a value, a type tag and an
' operator. The IN-list, date-range and date-truncation setters instead build a criterion with
' NewQueryCriteria and fill in its fields directly. No setter here removes or edits a criterion
' made by another, so calling several of them stacks their conditions on the same query.
Option Explicit On
Imports System

''' <summary>
''' Each column gets its own family of SetWhere_ methods. Numeric columns get Equals, GreaterThan,
''' IN_List, IsNull and IsNotNull. Text columns add Contains, StartsWith, EndsWith, EqualsNoCase and
''' an option-code dispatcher to those. The two date columns get Equals, two Range overloads,
''' DateTrunc, GreaterThan, LessThan and the null checks, but no IN_List.
''' </summary>
Public Class RegBalCardPymtQueryHelper
    Inherits GalriVik.BaseQueryHelper

    Public Sub New()
        MyBase.New()
        ' This is assigned after MyBase.New, so it replaces whatever OrderBy the base constructor
        ' left; a caller may still change it afterwards because the property is writable.
        Me.OrderBy = "Name_TX"
    End Sub

    Public Sub SetWhere_Reg_Bal_Pymt_ID_Equals(ByVal value As String)
        ' The AndAlso chain is ordered on purpose: the Nothing test must come before Trim, and
        ' IsNumeric before CDbl, or CDbl("abc") would throw InvalidCastException. Zero is treated
        ' as "no filter", so "0" or "0.00" adds nothing, while "12.50" passes every test and is
        ' stored as the Decimal 12.50.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec before it is stored, so the criterion carries a
            ' Decimal rather than the caller's text.
            m_DataQuery.AddCriteria("Reg_Bal_Pymt_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Pymt_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, this has no zero test, so "0" adds a criterion for values above zero.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The original string, not a converted Decimal, is handed on together with the Decimal
            ' type tag; "-5" passes IsNumeric and is forwarded unchanged.
            m_DataQuery.AddCriteria("Reg_Bal_Pymt_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Pymt_ID_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' Count is read with no Nothing check, so passing Nothing throws NullReferenceException;
        ' an empty list adds no criterion.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            ' The criterion is made by NewQueryCriteria and filled field by field, with no
            ' AddCriteria call and no DataType set. The strings in the caller's list are not
            ' tested as numbers here.
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Reg_Bal_Pymt_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list is handed over as the set of allowed values, and its entries are
            ' used as they are.
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Pymt_ID_IsNull()
        ' String.Empty only fills the value argument; the operator alone expresses the test, so
        ' this method needs no input and calls AddCriteria on every call.
        m_DataQuery.AddCriteria("Reg_Bal_Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Reg_Bal_Pymt_ID_IsNotNull()
        ' Mirror of IsNull with the IsNotNULL operator; again the value is only a placeholder.
        m_DataQuery.AddCriteria("Reg_Bal_Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Reg_Bal_ID_Equals(ByVal value As String)
        ' Same guard as the other ID equality setters, so a caller cannot ask for Reg_Bal_ID equal
        ' to zero through this method.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_ID_GreaterThan(ByVal value As String)
        ' A value such as "7" is stored as the string "7" with the Decimal tag, as in every
        ' numeric GreaterThan setter.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_ID_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' This has the same Nothing and empty behaviour as the other IN-list setters: Nothing
        ' throws, and an empty list is skipped.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Reg_Bal_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Reg_Bal_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        ' Text setters check only that the trimmed value is non-blank; the untrimmed value is what
        ' gets stored, so " AB " is kept with its spaces.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            ' Exact match with no trailing flag; this is the only text operator call in each
            ' family that omits the fifth argument.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass the trailing True argument
            ' to AddCriteria.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            ' Same guard and flag as Contains; only the operator differs.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            ' Same _Equals operator as the Equals setter above; the trailing True argument is the
            ' only difference between the two.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the option is examined, so a blank value adds nothing
        ' whatever the option code is.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            ' The option codes map as follows: "C" gives Contains, "E" or empty gives plain
            ' Equals, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the
            ' True flag. Any other code, such as "X", adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' This list is stored without a type tag or any check of its entries, the same as for the
        ' numeric IN-list setters.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Ref_Sale_Pay_CD"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            ' Ref_Card_Co_CD follows the same text rules: the blank check uses Trim, but the
            ' stored value is the caller's original string.
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            ' EqualsNoCase here differs from Equals only by the trailing True argument.
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For example, ("AB", "SW") adds a StartsWith criterion on Ref_Card_Co_CD with the True flag,
    ''' and ("AB", "") adds a plain Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_Co_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' Nothing throws NullReferenceException on Count here; an empty list is skipped.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Ref_Card_Co_CD"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_IsNull()
        ' Null checks always call AddCriteria; there is no input to validate.
        m_DataQuery.AddCriteria("Ref_Card_Co_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Card_Co_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Pos_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Pos_Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Pos_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Pos_Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Pos_Amnt_NR_IN_List(ByVal values As Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Pos_Amnt_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Pos_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Pos_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Pos_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Pos_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Reg_Bal_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Amnt_NR_IN_List(ByVal values As Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Reg_Bal_Amnt_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Reg_Bal_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Creat_BY follows the text pattern, so only Nothing or an all-blank value such as "   "
        ' is rejected.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher with the same option mapping as the other text columns; an unrecognised code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' Dereferences values without a Nothing check, as in every IN-list setter.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Creat_BY"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, which would throw on text such as "abc". The parsed Date is stored
        ' with the DateTime tag, and no TruncDate flag is set on this path, unlike DateTrunc.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form defaults TruncDateField to True, so a range built this way always
        ' has truncation turned on.
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for Nothing or blank. A blank start adds nothing, even when
        ' EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso Not [String].IsNullOrEmpty(StartValue.Trim()) Then
            ' With both values valid dates, this stores a Between criterion with the caller's
            ' truncation choice. The order of start and end is not checked, so a start later than
            ' the end is stored as given, and DataType is not set on this path.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dqc As GalriVik.DataQueryCriteria
                dqc = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Creat_DT"
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = GalriVik.DataqueryOps.Between
                dqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dqc As GalriVik.DataQueryCriteria
                dqc = m_DataQuery.NewQueryCriteria
                dqc.colname = "Creat_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' This builds the same fields as the range method's fallback branch, but with TruncDate
        ' forced to True whatever the caller wants.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = m_DataQuery.NewQueryCriteria
            dqc.colname = "Creat_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' This takes a Date rather than text, so there is no parsing or blank check and
        ' AddCriteria is called every time. A Date cannot be Nothing, so an unset argument arrives
        ' as Date.MinValue and is still used.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Same as GreaterThan with the LessThan operator; combining the two gives an open
        ' interval, in contrast to the Range method's Between.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' String.Empty is again only a placeholder, here paired with the DateTime tag.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Mod_BY uses the same text pattern as Creat_BY, with the same trim-only-for-checking
        ' behaviour.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes map exactly as for Creat_BY; an empty or Nothing code selects plain Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' Nothing throws on Count, and an empty list adds no criterion.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Mod_BY"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' CDate is reached only after IsDate succeeds, so unparsable text adds nothing instead of
        ' throwing.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This defaults TruncDateField to True, matching the Creat_DT overload.
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' As with Creat_DT, a blank start adds nothing even when a valid end is supplied.
        If StartValue IsNot Nothing AndAlso Not [String].IsNullOrEmpty(StartValue.Trim()) Then
            ' With both dates valid, this adds a Between criterion on Mod_DT; DataType is left
            ' unset on this path.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dqc As GalriVik.DataQueryCriteria
                dqc = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Mod_DT"
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = GalriVik.DataqueryOps.Between
                dqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dqc As GalriVik.DataQueryCriteria
                dqc = m_DataQuery.NewQueryCriteria
                dqc.colname = "Mod_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' This is equality on Mod_DT with TruncDate forced True, so it does not depend on any
        ' caller flag.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = m_DataQuery.NewQueryCriteria
            dqc.colname = "Mod_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' Every call adds a criterion, because the Date argument cannot be blank or Nothing.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_Equals(ByVal value As String)
        ' A zero batch settle ID is treated as "no filter", as in every numeric Equals setter in
        ' this class.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Settle_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_GreaterThan(ByVal value As String)
        ' Zero and negative text both pass here and are stored as the original string with the
        ' Decimal tag.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Settle_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' Nothing throws NullReferenceException; an empty list is skipped.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Reg_Bal_Batch_Settle_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_Settle_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_Settle_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_Equals(ByVal value As String)
        ' CDbl is evaluated only after IsNumeric passes, so text such as "n/a" is ignored rather
        ' than throwing.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Deposit_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_GreaterThan(ByVal value As String)
        ' No conversion is done; "3" is stored as the string "3" with the Decimal tag.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Deposit_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' The list entries are not validated as numbers before they are stored.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Reg_Bal_Batch_Deposit_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_Deposit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_Deposit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_CardCoName_TX_Equals(ByVal value As String)
        ' CardCoName_TX follows the text pattern: the blank check uses Trim, but the untrimmed
        ' value is stored.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CardCoName_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_CardCoName_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CardCoName_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_CardCoName_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CardCoName_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_CardCoName_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CardCoName_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_CardCoName_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CardCoName_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The mapping is the same as for the other text dispatchers; "C" adds Contains with the True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_CardCoName_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CardCoName_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CardCoName_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CardCoName_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CardCoName_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CardCoName_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_CardCoName_TX_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' Nothing throws on Count, and an empty list adds no criterion.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "CardCoName_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_CardCoName_TX_IsNull()
        m_DataQuery.AddCriteria("CardCoName_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_CardCoName_TX_IsNotNull()
        m_DataQuery.AddCriteria("CardCoName_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Name_TX is also the constructor's default OrderBy column; adding a filter on it leaves
        ' that sort setting unchanged.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For example, ("Smith", "EW") adds an EndsWith criterion with the True flag, and ("Smith",
    ''' "ENC") adds Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' The same rules apply as for every IN-list setter: Nothing throws, an empty list is
        ' skipped, and entries are not checked.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Name_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

    Public Sub SetWhere_Adjustment_Amount_NR_Equals(ByVal value As String)
        ' A zero adjustment cannot be matched by this setter, because "0" fails the CDbl test, as
        ' in every numeric Equals setter here.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Adjustment_Amount_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Adjustment_Amount_NR_GreaterThan(ByVal value As String)
        ' Negative adjustments such as "-1.5" pass IsNumeric and are forwarded as the original
        ' string with the Decimal tag.
        If value IsNot Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Adjustment_Amount_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Adjustment_Amount_NR_IN_List(ByVal values As Collections.Generic.List(Of String))
        ' Nothing throws NullReferenceException on Count; an empty list adds no criterion.
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Adjustment_Amount_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Adjustment_Amount_NR_IsNull()
        ' The null check calls AddCriteria on every call, with String.Empty as the unused value.
        m_DataQuery.AddCriteria("Adjustment_Amount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Adjustment_Amount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Adjustment_Amount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)
    End Sub

End Class
