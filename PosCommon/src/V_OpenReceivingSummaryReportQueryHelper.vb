' Builds filter conditions for a query over the V_Open_Receiving_Summary view, with one public
' method per column and comparison, and every method writes into the query object inherited from
' BaseQueryHelper. Simple comparisons go through AddCriteria, which takes the column name, a
' value, a type tag of "Decimal", "DateTime" or "String", an operator and sometimes a trailing
' True flag. Ranges, day-truncated matches and lists instead take a criteria object from
' NewQueryCriteria and fill in its fields. Text input is checked first, and blank, non-numeric or
' non-date input adds nothing without raising an error. The class keeps no state of its own, so
' conditions from several calls collect on the one inherited query.
Imports GalriVik

''' <summary>
''' Declares no fields. Most methods reach the shared query as m_DataQuery, while the list methods
''' reach it as MyBase.DataQuery.
''' </summary>
Public Class V_OpenReceivingSummaryReportQueryHelper
    Inherits BaseQueryHelper

#Region "Native View Fields: V_Open_Receiving_Summary"

    ''' <summary>
    ''' Does no work of its own. The only step is Visual Basic's implicit call to the parameterless
    ''' base constructor.
    ''' </summary>
    Public Sub New()
    End Sub


    ''' <summary>
    ''' The guards run left to right under AndAlso, so Trim runs only on a non-null value and CDbl
    ''' only on text that IsNumeric accepted. Any value that converts to zero is dropped, so "0" or
    ''' "0.00" adds no condition. Other values pass through CDec, so " 12.50" is compared as the
    ''' Decimal 12.50.
    ''' </summary>
    Public Sub SetWhere_Rcvd_Qty_NR_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) AndAlso CDbl(Value) <> 0.0 Then
            m_DataQuery.AddCriteria("Rcvd_Qty_NR", CDec(Value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, zero is accepted, so "0" adds Rcvd_Qty_NR GreaterThan "0". The
    ''' criterion receives the original string rather than a converted number, together with the
    ''' "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Rcvd_Qty_NR_GreaterThan(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
            m_DataQuery.AddCriteria("Rcvd_Qty_NR", Value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Count is read with no null check, so values must not be Nothing, and an empty list adds
    ''' nothing. The entries are not checked for being numeric or non-blank.
    ''' </summary>
    Public Sub SetWhere_Rcvd_Qty_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            ' Unlike the single-value methods, this builds the criteria object through
            ' NewQueryCriteria and sets its column, operator and value list directly instead of
            ' calling AddCriteria.
            Dim SI As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            SI.colname = "Rcvd_Qty_NR"
            SI.op = DataqueryOps.InQuery
            SI.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no input, because a null test has no operand; String.Empty only fills AddCriteria's
    ''' value slot.
    ''' </summary>
    Public Sub SetWhere_Rcvd_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Rcvd_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Rcvd_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Rcvd_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cost_NR follows the same rules as Rcvd_Qty_NR, so a cost of zero cannot be matched through
    ''' this method.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) AndAlso CDbl(Value) <> 0.0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(Value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes this guard, so "0" here filters for costs greater than zero.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
            m_DataQuery.AddCriteria("Cost_NR", Value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim SI As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            SI.colname = "Cost_NR"
            SI.op = DataqueryOps.InQuery
            SI.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Invoiced_Qty follows the same numeric path, so an input that converts to zero adds no
    ''' equality condition.
    ''' </summary>
    Public Sub SetWhere_Invoiced_Qty_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) AndAlso CDbl(Value) <> 0.0 Then
            m_DataQuery.AddCriteria("Invoiced_Qty", CDec(Value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Invoiced_Qty_GreaterThan(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
            m_DataQuery.AddCriteria("Invoiced_Qty", Value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' As with the other list methods, the list is attached unchanged and no single entry is
    ''' validated.
    ''' </summary>
    Public Sub SetWhere_Invoiced_Qty_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim SI As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            SI.colname = "Invoiced_Qty"
            SI.op = DataqueryOps.InQuery
            SI.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Invoiced_Qty_IsNull()
        m_DataQuery.AddCriteria("Invoiced_Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoiced_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Invoiced_Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate gates CDate, so text that does not parse as a date adds nothing. No TruncDate flag is
    ''' set here, whereas the DateTrunc method builds the same equality with TruncDate True.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
            m_DataQuery.AddCriteria("Inventory_Receive_DT", CDate(Value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True for TruncDateField, so callers using two arguments always get truncated
    ''' comparison.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Inventory_Receive_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue is checked for null or blank. An EndValue of Nothing or blank fails IsDate,
    ''' and the method then falls back to matching the single start date. If both values parse, a
    ''' Between criterion is built. If only the start parses, an equality on the start is built with
    ''' the same truncation setting. If the start does not parse, nothing is added, even when the
    ''' end is a valid date.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Start and end are stored in the order given and are never swapped. This branch
                ' leaves DataType unset, while the single-date branch sets it to "DateTime".
                Dim DRCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                DRCrit.colname = "Inventory_Receive_DT"
                DRCrit.value = CDate(StartValue)
                DRCrit.Endvalue = CDate(EndValue)
                DRCrit.op = DataqueryOps.Between
                DRCrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Reached when EndValue is missing or not a date, so a half-filled range becomes a
                ' match on the start date alone.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Inventory_Receive_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Produces the same criterion as Range(value, Nothing) with default truncation: column, CDate
    ''' value, _Equals, TruncDate True and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_DateTrunc(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Inventory_Receive_DT"
            qc.value = CDate(Value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so no parsing or guard runs and each call adds a criterion,
    ''' including one built from an unset Date variable.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Inventory_Receive_DT", Value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Pairing this with the GreaterThan method gives an interval without TruncDate, whereas the
    ''' Range method uses Between with truncation on by default.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Inventory_Receive_DT", Value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Uses the "DateTime" tag to match the column's type, although no value is compared.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Inventory_Receive_DT_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Warehouse_ID goes through the same numeric path as the quantity columns, so an ID of 0 is
    ''' treated as no filter.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) AndAlso CDbl(Value) <> 0.0 Then
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(Value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negative numbers, and forwards the raw string.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", Value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim SI As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            SI.colname = "Warehouse_ID"
            SI.op = DataqueryOps.InQuery
            SI.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Only null and whitespace-only input is rejected. The untrimmed value is what gets passed on,
    ''' so leading or trailing spaces stay part of the match text. This call differs from
    ''' EqualsNoCase only in leaving out the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code onto the calls the dedicated methods make: "C" gives Contains, "E"
    ''' or "" gives plain Equals, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives Equals
    ''' with True. The branches are tried in order and the first match wins. Visual Basic's = treats
    ''' Nothing as an empty string, so a QueryOption of Nothing takes the "E" branch. An unknown
    ''' code such as "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = "") Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = "") Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", Value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The names are attached as given, so no trimming or blank check runs on individual entries.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim SI As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            SI.colname = "Warehouse_Name_TX"
            SI.op = DataqueryOps.InQuery
            SI.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Tests the name for database null through the "String" tag. No value is compared.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Account_Set_ID uses the same numeric guard, so a value that converts to zero is ignored.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) AndAlso CDbl(Value) <> 0.0 Then
            m_DataQuery.AddCriteria("Account_Set_ID", CDec(Value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
            m_DataQuery.AddCriteria("Account_Set_ID", Value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-null, because Count is read before any other check.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim SI As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            SI.colname = "Account_Set_ID"
            SI.op = DataqueryOps.InQuery
            SI.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Account_Set_ID_IsNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Account_Set_ID_IsNotNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Uses the same string guard as the warehouse name: the value passes through untrimmed, and
    ''' blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Account_Set_Name_TX_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Account_Set_Name_TX_Contains(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Account_Set_Name_TX_StartsWith(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Account_Set_Name_TX_EndsWith(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Account_Set_Name_TX_EqualsNoCase(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Accepts the same option codes as SetWhere_Warehouse_Name_TX. A blank value skips the whole
    ''' method, even when the option code is valid.
    ''' </summary>
    Public Sub SetWhere_Account_Set_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = "") Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = "") Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", Value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Account_Set_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim SI As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            SI.colname = "Account_Set_Name_TX"
            SI.op = DataqueryOps.InQuery
            SI.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Account_Set_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Account_Set_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Account_Set_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Account_Set_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Complete_DT repeats the Inventory_Receive_DT set of date methods with only the column name
    ''' changed.
    ''' </summary>
    Public Sub SetWhere_Complete_DT_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
            m_DataQuery.AddCriteria("Complete_DT", CDate(Value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Complete_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Example: ("valid date", "") fails IsDate on the end value, so the result is an equality on
    ''' the start date with TruncDate set from the flag. A start that is not a date adds nothing.
    ''' </summary>
    Public Sub SetWhere_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim DRCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                DRCrit.colname = "Complete_DT"
                DRCrit.value = CDate(StartValue)
                DRCrit.Endvalue = CDate(EndValue)
                DRCrit.op = DataqueryOps.Between
                DRCrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Complete_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forces TruncDate to True whatever the caller wants. Use the three-argument Range overload
    ''' with False and no end value to get an untruncated equality with DataType set.
    ''' </summary>
    Public Sub SetWhere_Complete_DT_DateTrunc(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Complete_DT"
            qc.value = CDate(Value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation runs, because the Date parameter has already been parsed by the caller.
    ''' </summary>
    Public Sub SetWhere_Complete_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Complete_DT", Value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Complete_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Complete_DT", Value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds the null test unconditionally, so calling it twice adds the condition twice.
    ''' </summary>
    Public Sub SetWhere_Complete_DT_IsNull()
        m_DataQuery.AddCriteria("Complete_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Complete_DT_IsNotNull()
        m_DataQuery.AddCriteria("Complete_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Invoiced_DT repeats the same date-method set. Text that does not parse as a date adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Invoiced_DT_Equals(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
            m_DataQuery.AddCriteria("Invoiced_DT", CDate(Value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Invoiced_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Invoiced_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue decides whether anything is added, and EndValue only chooses between Between
    ''' and equality.
    ''' </summary>
    Public Sub SetWhere_Invoiced_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim DRCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                DRCrit.colname = "Invoiced_DT"
                DRCrit.value = CDate(StartValue)
                DRCrit.Endvalue = CDate(EndValue)
                DRCrit.op = DataqueryOps.Between
                DRCrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Invoiced_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same result as calling the Range method with a valid start, no end and the default
    ''' truncation.
    ''' </summary>
    Public Sub SetWhere_Invoiced_DT_DateTrunc(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Invoiced_DT"
            qc.value = CDate(Value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Every call adds a criterion, because a Date parameter cannot be blank.
    ''' </summary>
    Public Sub SetWhere_Invoiced_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Invoiced_DT", Value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Invoiced_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Invoiced_DT", Value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Takes no argument and always adds the condition on Invoiced_DT.
    ''' </summary>
    Public Sub SetWhere_Invoiced_DT_IsNull()
        m_DataQuery.AddCriteria("Invoiced_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoiced_DT_IsNotNull()
        m_DataQuery.AddCriteria("Invoiced_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


#End Region

End Class
