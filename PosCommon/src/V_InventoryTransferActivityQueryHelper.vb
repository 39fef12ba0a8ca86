''' <summary>
''' Builds filter criteria for a fixed set of columns (quantities, costs, an activity date, several
''' names, an action code and several IDs) by adding entries to the m_DataQuery object inherited
''' from GalriVik.BaseQueryHelper. Each public method targets one column and one operator and checks
''' its input. When the input is missing or cannot be used, the method adds nothing, so callers can
''' pass raw form text without checking it first. Numeric columns are tagged "Decimal", text columns
''' "String" and the date column "DateTime". Each call adds one more condition to the same shared
''' query object, so calls can be made in any order.
''' </summary>
Public Class V_InventoryTransferActivityQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Where Clause"

    ''' <summary>
    ''' Adds an exact-match filter on Qty_In_NR only for numeric, nonzero input, so a blank box or a
    ''' zero means no filter rather than a match on zero.
    ''' </summary>
    Public Sub SetWhere_Qty_In_NR_Equals(ByVal value As String)
        ' Trim is used only for the emptiness test; the untrimmed string goes to IsNumeric and
        ' CDbl. Worked cases: "   " trims to empty and is skipped; "0.00" passes IsNumeric, but
        ' CDbl gives 0, so it is skipped; "12.5" goes on. AndAlso short-circuits, so CDbl never
        ' sees non-numeric text and cannot throw here.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            ' CDec converts the text before it is stored, so "12.5" is added as the Decimal 12.5
            ' and not as a string.
            m_DataQuery.AddCriteria("Qty_In_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero and negative numbers are accepted here, so "0" adds a
    ''' condition that Qty_In_NR is greater than zero.
    ''' </summary>
    Public Sub SetWhere_Qty_In_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string goes through without CDec; the "Decimal" tag is the only type
            ' information the query object receives for it.
            m_DataQuery.AddCriteria("Qty_In_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion from a list of strings. An empty list adds nothing. Count is read
    ''' directly, so the list itself must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_In_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is obtained through DataQuery rather than the m_DataQuery field used
            ' by the other methods. It is then set up in place in the With block, and no DataType
            ' is assigned.
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Qty_In_NR"
                .op = GalriVik.DataqueryOps.InQuery
                ' The list entries stay strings: no IsNumeric check is applied, unlike the Equals
                ' and GreaterThan filters on this column.
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' IsNull does not use its value, so String.Empty only fills the argument; the type tag still
    ''' matches the column.
    ''' </summary>
    Public Sub SetWhere_Qty_In_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_In_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_In_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_In_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same zero-skipping rule for Qty_Out_NR: "-3" is numeric and nonzero, so it is added as
    ''' Decimal -3, while "0" and "" both add nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_Out_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Qty_Out_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric text, including zero. "-1" adds Qty_Out_NR greater than -1, and the
    ''' value is passed as the string "-1".
    ''' </summary>
    Public Sub SetWhere_Qty_Out_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_Out_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Entries are not validated, so non-numeric text in the list reaches the Qty_Out_NR criterion
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Qty_Out_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Qty_Out_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Qty_Out_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_Out_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_Out_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Out_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because a zero value is skipped, this method cannot select rows whose Cost_NR is exactly
    ''' zero; "0" behaves the same as an empty box.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passing "0" here adds Cost_NR greater than zero, the only numeric filter in this group that
    ''' accepts a zero argument.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The Cost_NR list is used as given; an empty list is the only case that is skipped.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Cost_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' ExtCost_NR follows the same path: "7.25" passes all four checks and is added as the Decimal
    ''' 7.25. The numeric and zero checks use CDbl, but the stored value comes from CDec.
    ''' </summary>
    Public Sub SetWhere_ExtCost_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("ExtCost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Raw text is stored; " 5" keeps its leading space because only the emptiness test trims.
    ''' </summary>
    Public Sub SetWhere_ExtCost_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ExtCost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' ExtCost_NR list criterion, built and set up in place like the other IN filters.
    ''' </summary>
    Public Sub SetWhere_ExtCost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "ExtCost_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_ExtCost_NR_IsNull()
        m_DataQuery.AddCriteria("ExtCost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ExtCost_NR_IsNotNull()
        m_DataQuery.AddCriteria("ExtCost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact Activity_DT match through AddCriteria, which sets no TruncDate flag.
    ''' SetWhere_Activity_DT_DateTrunc is the variant that sets TruncDate to True.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, so unparseable text is skipped instead of raising a conversion
        ' error. Both functions parse using the current culture's date rules.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Activity_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField True, so callers that omit the
    ''' flag get truncated date comparisons.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Activity_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Builds a Between criterion when both ends parse, and falls back to an equality on the start
    ''' date when only the start parses. A blank or unparseable start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start value controls everything: a Nothing or blank start adds no criterion even
        ' when EndValue holds a valid date.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so a missing end skips this branch and reaches the
            ' ElseIf test on the start alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Set up in place through the With block. This branch sets value and Endvalue but
                ' leaves DataType unassigned, while the single-date branch below sets it to
                ' "DateTime".
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                With qc
                    .colname = "Activity_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    ' TruncDate carries the caller's flag; through the two-argument overload it is
                    ' always True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Reached when the start parses but the end is blank, Nothing or unparseable. For
                ' example, a valid start with an end of "abc" gives an Equals on the start date,
                ' with the caller's truncation flag.
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                With qc
                    .colname = "Activity_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates. The result matches the range method called with a valid start, an end that
    ''' does not parse and TruncDateField True: both give Equals, TruncDate True and DataType
    ''' "DateTime".
    ''' </summary>
    Public Sub SetWhere_Activity_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            With qc
                .colname = "Activity_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is nothing to validate and every call adds a
    ''' condition. Passing Nothing gives Date's default value, which is still added.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Activity_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Also unvalidated. Pairing this with the GreaterThan method bounds Activity_DT on both sides
    ''' without setting the TruncDate option.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Activity_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on the date column; String.Empty fills the unused value and the tag stays
    ''' "DateTime".
    ''' </summary>
    Public Sub SetWhere_Activity_DT_IsNull()
        m_DataQuery.AddCriteria("Activity_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activity_DT_IsNotNull()
        m_DataQuery.AddCriteria("Activity_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain Name_TX match. Whitespace-only input is skipped, but a non-blank value is passed
    ''' untrimmed, so "  ab " keeps its spaces in the criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a fifth argument of True to
    ''' AddCriteria. The plain Equals is the only text filter here that leaves it out.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only by the trailing True; both use the _Equals
    ''' operator on the same column.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" Contains, "E" or empty Equals, "SW" StartsWith,
    ''' "EW" EndsWith, "ENC" Equals with the trailing True. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value check runs first, so a blank value adds nothing whatever the code is.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty QueryOption lands here, and so does Nothing, because Visual Basic's =
                ' treats Nothing as an empty string. Both get the plain Equals without the
                ' trailing True.
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' The "E" test has already taken String.Empty, so only "ENC" reaches this branch.
                ' It produces the same criterion as SetWhere_Name_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Name_TX. Entries are stored as given, with no trimming or blank check on each
    ''' item.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Name_TX. An empty string stored in that column is a different condition from
    ''' null.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The lowercase column name "action" is passed exactly as written. Like the other text
    ''' filters, it trims only to test for a blank value.
    ''' </summary>
    Public Sub SetWhere_action_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, like every text filter here except the plain Equals.
    ''' </summary>
    Public Sub SetWhere_action_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_action_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_action_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same _Equals operator as SetWhere_action_Equals; the trailing True is the only difference.
    ''' </summary>
    Public Sub SetWhere_action_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as SetWhere_Name_TX, applied to "action". For example, "SW" gives StartsWith
    ''' with True, while an unknown code such as "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_action(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing; the list must not be Nothing, because Count is read without a
    ''' check.
    ''' </summary>
    Public Sub SetWhere_action_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "action"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_action_IsNull()
        m_DataQuery.AddCriteria("action", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' String.Empty fills the value argument for the not-null test; the value is not used.
    ''' </summary>
    Public Sub SetWhere_action_IsNotNull()
        m_DataQuery.AddCriteria("action", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Warehouse_Name_TX gets the same set of text filters, so a warehouse can be matched by name
    ''' here or by number through the Warehouse_ID methods.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match with the trailing True; a single-character value such as "a" is accepted,
    ''' because only blank input is refused.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Warehouse_Name_TX. "EW" with "North" adds an EndsWith criterion on that
    ''' text, while a blank value with any code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN criterion on the warehouse name. The list is used as given, after the Count check.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Warehouse_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Location_ID is tagged "Decimal" like the quantity columns. Because zero is skipped, an ID of
    ''' 0 cannot be selected with this method.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0", which adds Location_ID greater than zero, with the value passed as text.
    ''' </summary>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Location IDs in the list stay strings, and no numeric check is made on them.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Location_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text filters on Location_Name_TX follow the Name_TX rules: blank input is skipped, and other
    ''' input is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same code table applies: "C" gives Contains with True, and "E", an empty code or Nothing
    ''' gives the plain Equals.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN criterion on the location name, built through DataQuery.NewQueryCriteria like the other
    ''' list filters.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Location_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "42" passes the checks and is added as the Decimal 42; "abc" fails IsNumeric and adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative numbers are allowed; "0" adds Item_ID greater than zero.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Item IDs are placed in StaticInValues as text, with no conversion to Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Item_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric counterpart to the Warehouse_Name_TX filters, with the same rule that a zero ID is
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Warehouse ID list; an empty list is the only input that is skipped.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Warehouse_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "3.0" is numeric and nonzero, so it is added as Decimal 3.0; "0.0" is skipped by the zero
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The text is passed as given, so " 7" keeps its leading space.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Dept_ID list criterion, used as given.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Dept_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Dept_Name_TX without the trailing True, unlike
    ''' SetWhere_Dept_Name_TX_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Department-name dispatch. "ENC" gives Equals with True; lowercase "enc" matches none of the
    ''' listed codes unless the project compares strings as text.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Last IN filter; its list must not be Nothing, and an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With qc
                .colname = "Dept_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        ' Not-null test on Dept_Name_TX; String.Empty fills the unused value argument.
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
