' Turns caller-supplied filter values for customer-card records into query conditions held by the
' inherited m_DataQuery. Every setter targets one fixed column and one comparison. Most setters
' pass a column name, a value, a type tag ("Decimal", "String" or "DateTime") and an operator to
' AddCriteria. The IN-list, range and DateTrunc setters instead take a criterion object from
' NewQueryCriteria and fill in its fields. Value setters first screen their input and return
' silently when it is Nothing, blank, non-numeric or not a date, so an unfilled search field
' leaves the query untouched. Setters can be called in any order and combined, and nothing in this
' class runs the query.
Imports GalriVik

''' <summary>
''' The class declares no fields of its own. Every setter writes through m_DataQuery from
''' BaseQueryHelper, so all calls on one instance feed the same query object.
''' </summary>
Public Class CustomerCardQueryHelper
    Inherits BaseQueryHelper

#Region " Define Where"

    ''' <summary>
    ''' Equality on the card ID. The string is checked for blank, then for numeric, then for zero,
    ''' and is converted with CDec only after all three checks pass. For example, "", "abc" and "0"
    ''' add nothing, while "15" passes 15D to AddCriteria with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_Equals(value As String)
        ' Trim is used only for the blank test. IsNumeric and CDec still see the untrimmed string.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        ' A zero ID means "no filter" here, not a search for ID 0. The test uses CDbl, so "0",
        ' "0.00" and "-0" all count as zero and return.
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Cust_Card_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, this has no zero check and no conversion. "0" or "-5" pass, and
    ''' the raw string, not a number, is what AddCriteria receives with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Cust_Card_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Builds an IN condition from a caller list. A Nothing list throws NullReferenceException at
    ''' values.Count, and an empty list returns without creating a criterion. The elements are not
    ''' checked as numeric, unlike the single-value ID setters.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from DataQuery.NewQueryCriteria() rather than from the
            ' m_DataQuery instance the range setters use. This method sets only the column, the
            ' operator and the value list, with no DataType and no AddCriteria call.
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Cust_Card_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull and IsNotNull carry no operand, so String.Empty fills the value slot while the
    ''' "Decimal" tag still names the column type.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_Card_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Applies the same blank, numeric and non-zero screening as the card-ID setter, here to the
    ''' customer ID. "7" passes 7D, and "0" or "  " add nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        ' Zero is rejected before conversion, so CDec never runs on a value that would only be
        ' ignored.
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Accepts any numeric string, zero and negatives included, and hands it on unconverted.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' An empty list is skipped rather than producing an IN with no members. A Nothing list fails
    ''' on the Count call.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Cust_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so it calls AddCriteria on every invocation.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text setters skip only Nothing or whitespace-only input. The value is not trimmed, so " ab "
    ''' reaches AddCriteria with its spaces.
    ''' </summary>
    Public Sub SetWhere_Card_TX_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a fifth argument True, which plain
    ''' Equals omits. That flag is the only difference between the Equals and EqualsNoCase setters.
    ''' </summary>
    Public Sub SetWhere_Card_TX_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Card_TX_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Card_TX_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Card_TX_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code. "C" gives Contains, "E" gives _Equals, "SW" gives
    ''' StartsWith, "EW" gives EndsWith, and "ENC" gives _Equals with the True flag. Any other code
    ''' falls through every branch and adds no condition.
    ''' </summary>
    Public Sub SetWhere_Card_TX(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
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
    End Sub
    ''' <summary>
    ''' The strings go into the IN criterion exactly as given. Blank or whitespace members are not
    ''' removed, unlike the blank check in the single-value text setters.
    ''' </summary>
    Public Sub SetWhere_Card_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Card_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty is only a placeholder operand for the null test.
    ''' </summary>
    Public Sub SetWhere_Card_TX_IsNull()
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Card_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same pattern as the Card_TX setters but on the card name column. Only blank input is
    ''' rejected, and the value is passed as given with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Card_Name_TX_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Card_Name_TX_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Card_Name_TX_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Card_Name_TX_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes behave as in SetWhere_Card_TX. For example, ("Gold", "SW") passes StartsWith
    ''' with True, ("Gold", "") passes plain _Equals, and ("Gold", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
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
    End Sub
    ''' <summary>
    ''' Like the other IN setters, this does nothing for an empty list and never inspects the
    ''' individual names.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Card_Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Card_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Card_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Date equality. IsDate screens the string and CDate converts it, and both follow the current
    ''' culture's date formats, so the same text can parse differently under other regional
    ''' settings. No TruncDate flag is set here, unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' A non-date string returns quietly instead of letting CDate raise InvalidCastException.
        If IsDate(value) = False Then Return
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The two-argument form forwards with TruncDateField = True, so truncation is on unless the
    ''' three-argument overload is called directly.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Chooses between a range and a single-date match. A blank StartValue returns at once, even
    ''' when EndValue is a valid date. When both values parse, a Between criterion from start to end
    ''' is filled. When only the start parses, the method falls back to equality on the start.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        ' IsDate(Nothing) is False, so a Nothing EndValue drops to the equality branch instead of
        ' throwing on CDate.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = DataqueryOps.Between
            ' The Between branch leaves DataType unset. Only the single-date branch below assigns
            ' "DateTime".
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(StartValue)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' A single-date match with TruncDate forced to True whatever the caller wants. It fills the
    ''' same fields as the Range overload when only the start parses and truncation is left at the
    ''' two-argument default.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) = False Then Return
        Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        qc.colname = "Creat_DT"
        qc.value = CDate(value)
        qc.op = DataqueryOps._Equals
        qc.TruncDate = True
        qc.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Takes a Date, not a string, so there is no parse or blank check. An uninitialised Date,
    ''' which holds the type's default value, is still passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Calling both GreaterThan and LessThan produces two separate AddCriteria calls, each without
    ''' any truncation argument.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' No input is needed. The "DateTime" tag travels with the empty placeholder.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Nothing and whitespace-only values are the only inputs skipped. A one-character value such
    ''' as "a" is accepted as is.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option table as the other text columns. ("adm", "C") passes Contains with
    ''' True, ("adm", "EW") passes EndsWith with True, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The IN criterion is filled only for a non-empty list, and it takes the caller's strings
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mirrors the creation-date equality setter for the modification timestamp. An unparseable
    ''' string is dropped rather than raising.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) = False Then Return
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, matching the other Range overloads in this class.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank start aborts. When both values are dates, Between is used. When only the start is a
    ''' date, equality on the start is used. The caller's TruncDateField is copied to the criterion
    ''' in both branches.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate(StartValue)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True and DataType to "DateTime" once the value parses. Blank or
    ''' non-date input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) = False Then Return
        Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        qc.colname = "Mod_DT"
        qc.value = CDate(value)
        qc.op = DataqueryOps._Equals
        qc.TruncDate = True
        qc.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' No validation applies because the parameter is already a Date. The comparison operator is
    ''' GreaterThan rather than an inclusive one.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The modifier column gets the same blank-only screening as the other text columns, and the
    ''' untrimmed value is passed on.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' An empty QueryOption gives case-flagless _Equals through the "E" branch. The "ENC" branch is
    ''' reached only by the literal "ENC".
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Returns without a criterion for an empty list, and throws at Count for a Nothing list.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The column is plain text to this class. Nothing restricts values to particular letters, so
    ''' "y", "Yes" or "N " all pass through.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' For example, ("Y", "E") passes _Equals without the flag, ("Y", "ENC") passes _Equals with
    ''' True, and ("Y", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list members are not checked against any allowed set of flag values.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Reference-code equality. Only Nothing or whitespace input is rejected before the value goes
    ''' to AddCriteria with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_Card_CD_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The branches are checked in order "C", "E" or empty, "SW", "EW", "ENC", and the first match
    ''' wins.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_Card_CD(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Fills a criterion from NewQueryCriteria only when the list has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_Card_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Ref_Customer_Card_CD"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Customer_Card_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Customer_Card_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same zero-means-no-filter rule as the other ID setters. "0" adds nothing, and "1200" passes
    ''' 1200D.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("StoreLiveCloud_Cust_Card_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Zero passes here, since only blank and non-numeric strings are rejected. The value stays a
    ''' string.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("StoreLiveCloud_Cust_Card_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Elements are not converted to Decimal, even though the single-value setters for this column
    ''' use the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "StoreLiveCloud_Cust_Card_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Blank input is skipped. Any other text, whatever its length, is passed on with the "String"
    ''' tag.
    ''' </summary>
    Public Sub SetWhere_Primary_Card_YN_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Primary_Card_YN_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Primary_Card_YN_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Primary_Card_YN_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Primary_Card_YN_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The same dispatch as the other text setters. An unrecognised option is silently ignored
    ''' rather than defaulting to equality.
    ''' </summary>
    Public Sub SetWhere_Primary_Card_YN(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An empty list is ignored, and the caller's list is assigned to StaticInValues as given.
    ''' </summary>
    Public Sub SetWhere_Primary_Card_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Primary_Card_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Primary_Card_YN_IsNull()
        m_DataQuery.AddCriteria("Primary_Card_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Primary_Card_YN_IsNotNull()
        m_DataQuery.AddCriteria("Primary_Card_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Date equality on the last-local-update column, parsed with CDate after IsDate succeeds.
    ''' Blank or invalid strings add nothing.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) = False Then Return
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with truncation on.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String)
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank start returns before EndValue is looked at. Two valid dates give Between, and a
    ''' valid start alone gives equality with DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        ' Both IsDate checks run on the raw strings, so surrounding spaces are handled by IsDate
        ' itself rather than by Trim.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "StoreLiveCloud_LastLocalUpdate_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "StoreLiveCloud_LastLocalUpdate_DT"
            qc.value = CDate(StartValue)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is always True here, unlike the Equals setter for this column, which sets no
    ''' truncation.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) = False Then Return
        Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        qc.colname = "StoreLiveCloud_LastLocalUpdate_DT"
        qc.value = CDate(value)
        qc.op = DataqueryOps._Equals
        qc.TruncDate = True
        qc.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' The Date parameter is passed straight to AddCriteria with GreaterThan. There is no blank
    ''' check because a Date cannot be Nothing.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Processor card text equality. Only Nothing or whitespace-only input is rejected.
    ''' </summary>
    Public Sub SetWhere_Payment_Processor_Card_TX_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Payment_Processor_Card_TX_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Payment_Processor_Card_TX_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Payment_Processor_Card_TX_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Payment_Processor_Card_TX_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' ("tok", "C") passes Contains with True, ("tok", "E") and ("tok", "") pass _Equals without
    ''' it, and codes outside the five listed add nothing.
    ''' </summary>
    Public Sub SetWhere_Payment_Processor_Card_TX(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Like every IN setter in this class, this sets no DataType on the criterion and does nothing
    ''' for an empty list.
    ''' </summary>
    Public Sub SetWhere_Payment_Processor_Card_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Payment_Processor_Card_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The null test needs no operand, so String.Empty fills the value and "String" names the type.
    ''' </summary>
    Public Sub SetWhere_Payment_Processor_Card_TX_IsNull()
        m_DataQuery.AddCriteria("Payment_Processor_Card_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Payment_Processor_Card_TX_IsNotNull()
        m_DataQuery.AddCriteria("Payment_Processor_Card_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
