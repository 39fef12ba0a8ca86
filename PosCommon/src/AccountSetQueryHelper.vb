' Builds the filter for a query over account-set records by adding criteria to the data query
' inherited from BaseQueryHelper, at most one criterion per call. Every SetWhere method targets
' one fixed column and picks an operator from DataqueryOps. Numeric ID columns get equality,
' greater-than, IN-list and null tests. Text columns get exact, pattern and option-code matches.
' The two date columns get exact, truncated, range and open-ended comparisons. Most methods screen
' their input and return without touching the query when it is blank, unparseable or, for ID
' equality, zero, so callers can pass raw form fields and get no filter for empty ones.
Imports GalriVik

''' <summary>
''' Declares no fields of its own; all state lives in the base class's query object, which is
''' reached as m_DataQuery or MyBase.DataQuery.
''' </summary>
Public Class AccountSetQueryHelper

    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds nothing beyond the base constructor; every SetWhere method dereferences the base query
    ''' object, so it must exist by the time they run.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Adds an equality on Account_Set_ID only for a non-blank numeric string whose value is not
    ''' zero. The OrElse chain runs left to right, so Trim is reached only when value is not
    ''' Nothing, and CDbl only after IsNumeric has passed. Example: "42" adds the criterion with
    ''' 42D, while "0", "0.00" and "abc" all return with nothing added, so this method cannot match
    ''' an ID of zero.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If

        ' CDec turns the text into a Decimal that agrees with the "Decimal" type tag; IsNumeric
        ' tolerates surrounding spaces, so " 7 " becomes 7D.
        m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Unlike the Equals form there is no zero check, so "0" and negative numbers add a criterion.
    ''' The original string is forwarded rather than a converted number: "007" reaches AddCriteria
    ''' as "007", not 7.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read first and a Nothing list throws instead of
    ''' being skipped; an empty list adds nothing. For a non-empty list the criterion comes from
    ''' NewQueryCriteria and is filled in place with the column, the InQuery operator and the
    ''' caller's strings, with no type tag set, unlike the AddCriteria paths.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        ' AddCriteria is not called in the IN-list methods; everything they contribute goes
        ' through the object returned by NewQueryCriteria.
        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Account_Set_ID"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' A null test has no operand, so String.Empty fills the value argument while the type tag
    ''' still names the column's Decimal type; nothing is validated and the criterion is always
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.isnull)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same shape as the IsNull method; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNotNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Exact match with no trailing flag. Whitespace-only input is ignored, but text with
    ''' surrounding spaces such as " Main " is passed untrimmed, because Trim is used only for the
    ''' blank test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' The Contains, StartsWith, EndsWith and EqualsNoCase forms all pass True as the fifth
    ''' AddCriteria argument; only the plain Equals form leaves it off.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.contains, True)

    End Sub
    ''' <summary>
    ''' Same blank-input rule as the other Name_TX matches; the text is forwarded unchanged.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Uses the EndsWith operator with the same trailing True as Contains and StartsWith.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Name_TX_Equals; the trailing True is the only
    ''' difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Maps a short code to an operator: "C" contains, "E" or empty exact, "SW" starts-with, "EW"
    ''' ends-with, "ENC" exact with the True flag. The branches are tested in order, so an empty
    ''' code is always taken by the "E" branch, and the "ENC" branch runs only for the code "ENC".
    ''' Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        ' VB string equality treats Nothing as an empty string, so a Nothing QueryOption fails
        ' this test and is handled by the "E" branch as a plain exact match.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Same contract as the Account_Set_ID list: a Nothing list throws, an empty one adds nothing,
    ''' and a list like {"A","B"} becomes an InQuery on Name_TX with the strings as given.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Name_TX"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' String.Empty only fills the value argument; the isnull operator is what selects the test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Same screening as Account_Set_ID. " -1" is numeric and nonzero, so a negative ID is accepted
    ''' and passed as -1D; only text that converts to exactly zero is dropped.
    ''' </summary>
    Public Sub SetWhere_Sales_Accounting_Item_ID_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Sales_Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Only blank and non-numeric strings are rejected here, and the text goes on unconverted under
    ''' the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Sales_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Sales_Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Entries are neither checked with IsNumeric nor converted, unlike the Equals path, so
    ''' StaticInValues receives the caller's strings exactly.
    ''' </summary>
    Public Sub SetWhere_Sales_Accounting_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Sales_Accounting_Item_ID"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' No input, so this always adds the null test on Sales_Accounting_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Sales_Accounting_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Sales_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.isnull)
        Exit Sub
    End Sub

    Public Sub SetWhere_Sales_Accounting_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sales_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Fractions pass the screen: "12.5" gives CDbl 12.5, which is not zero, so the criterion is
    ''' added with 12.5D.
    ''' </summary>
    Public Sub SetWhere_COGS_Accounting_Account_ID_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("COGS_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' "0" is accepted here even though the Equals form of the same column drops it.
    ''' </summary>
    Public Sub SetWhere_COGS_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("COGS_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list returns quietly.
    ''' </summary>
    Public Sub SetWhere_COGS_Accounting_Account_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "COGS_Accounting_Account_ID"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Always adds the criterion; the Decimal tag accompanies an empty operand.
    ''' </summary>
    Public Sub SetWhere_COGS_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("COGS_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnull)
        Exit Sub
    End Sub

    Public Sub SetWhere_COGS_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("COGS_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input such as "   " stops at the Trim test before IsNumeric is reached, so
    ''' no criterion is added.
    ''' </summary>
    Public Sub SetWhere_Inventory_Accounting_Account_ID_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Inventory_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Forwards the raw string; a value such as "5" is compared through the GreaterThan operator
    ''' with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Inventory_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Inventory_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Builds the InQuery criterion in place on the object from NewQueryCriteria rather than
    ''' through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Inventory_Accounting_Account_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Inventory_Accounting_Account_ID"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test with no operand and no validation.
    ''' </summary>
    Public Sub SetWhere_Inventory_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnull)
        Exit Sub
    End Sub

    Public Sub SetWhere_Inventory_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Only exact zero is excluded: "0.0001" converts to a nonzero Double and is added as 0.0001D,
    ''' while "0.0" is dropped.
    ''' </summary>
    Public Sub SetWhere_Cost_Adj_Accounting_Account_ID_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Cost_Adj_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' No zero check on this path, so "0" adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Cost_Adj_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cost_Adj_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' An empty list adds no criterion; the strings are not converted to numbers.
    ''' </summary>
    Public Sub SetWhere_Cost_Adj_Accounting_Account_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Cost_Adj_Accounting_Account_ID"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Always adds the null test for Cost_Adj_Accounting_Account_ID.
    ''' </summary>
    Public Sub SetWhere_Cost_Adj_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Cost_Adj_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnull)
        Exit Sub
    End Sub

    Public Sub SetWhere_Cost_Adj_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cost_Adj_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Blank, non-numeric or zero input returns without changing the query; anything else is
    ''' converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Inventory_Rcvd_Accounting_Account_ID_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Inventory_Rcvd_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' The string is handed on as typed, not as the Decimal that the Equals form builds.
    ''' </summary>
    Public Sub SetWhere_Inventory_Rcvd_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Inventory_Rcvd_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list; a list with entries becomes one InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_Inventory_Rcvd_Accounting_Account_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Inventory_Rcvd_Accounting_Account_ID"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' String.Empty only fills the operand slot of the null test.
    ''' </summary>
    Public Sub SetWhere_Inventory_Rcvd_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Rcvd_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnull)
        Exit Sub
    End Sub

    Public Sub SetWhere_Inventory_Rcvd_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Rcvd_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate both parse with the current culture, so an input like "03/04" can name a
    ''' different day on a machine with another locale. No TruncDate flag is set on this path,
    ''' unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsDate(value) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' The two-argument form always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' The start value decides whether anything is added: a blank or non-date start adds nothing.
    ''' With a valid start, a valid end gives one between criterion, while an end that is blank,
    ''' Nothing or unparseable such as "n/a" turns it into an equality on the start date alone.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim)) Then Exit Sub

        ' IsDate(Nothing) returns False, so a Nothing EndValue falls through to the single-date
        ' branch instead of throwing.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim Ci As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Ci.colname = "Creat_DT"
            Ci.value = CDate(StartValue)
            ' Start and end are stored as given; a start later than the end is not swapped here.
            Ci.Endvalue = CDate(EndValue)
            Ci.op = DataqueryOps.between
            ' DataType is not assigned in this branch, whereas the single-date branch below sets
            ' "DateTime".
            Ci.TruncDate = TruncDateField
            ' Exit Sub stops the single-date branch from also running; IsDate(StartValue) would
            ' still be true there and a second criterion on the same start would be created.
            Exit Sub
        End If
        ' Reached when the end is not a valid date; the criterion becomes an equality on the
        ' start, truncated according to TruncDateField.
        If IsDate(StartValue) Then
            Dim Ci As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Ci.colname = "Creat_DT"
            Ci.value = CDate(StartValue)
            Ci.op = DataqueryOps._Equals
            Ci.TruncDate = TruncDateField
            Ci.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Equivalent to the single-date branch of SetWhere_Creat_DT_Range with TruncDateField fixed to
    ''' True, after the blank and IsDate guards pass.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsDate(value) Then
            Exit Sub
        End If

        Dim Ci As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        Ci.colname = "Creat_DT"
        Ci.value = CDate(value)
        Ci.op = DataqueryOps._Equals
        Ci.TruncDate = True
        Ci.DataType = "DateTime"

    End Sub
    ''' <summary>
    ''' Takes a Date rather than a string, so there is no validation: a default Date value, which is
    ''' what Nothing becomes for a VB Date, is forwarded as is.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Calling both GreaterThan and LessThan adds two separate criteria, not the single between
    ''' criterion that SetWhere_Creat_DT_Range builds, and no TruncDate flag is set on either.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Always adds the null test; the empty operand carries the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnull)
        Exit Sub
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY with no trailing flag; surrounding spaces in the value are kept.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Pattern matches on Creat_BY pass True as the fifth argument, like the Name_TX ones.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, True)

    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)

    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Same operator as the Equals form; only the trailing True differs.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Same option codes as SetWhere_Name_TX: empty or Nothing is handled by "E", "ENC" adds exact
    ''' with True, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; a non-empty list becomes an InQuery criterion on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Creat_BY"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' String.Empty is only the operand placeholder for the null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Culture-dependent parsing applies here as well; invalid or blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsDate(value) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Delegates with truncation turned on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Same rules as the Creat_DT range: a blank start adds nothing, start plus valid end gives
    ''' between, and start alone gives equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim)) Then Exit Sub

        ' Both IsDate calls must pass for the between form; IsDate(Nothing) is False, so a missing
        ' end is not an error.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim Ci As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Ci.colname = "Mod_DT"
            Ci.value = CDate(StartValue)
            Ci.Endvalue = CDate(EndValue)
            Ci.op = DataqueryOps.between
            Ci.TruncDate = TruncDateField
            ' Prevents the single-date branch from adding a second criterion for the same start.
            Exit Sub
        End If
        ' The equality branch sets DataType to "DateTime", which the between branch leaves unset.
        If IsDate(StartValue) Then
            Dim Ci As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Ci.colname = "Mod_DT"
            Ci.value = CDate(StartValue)
            Ci.op = DataqueryOps._Equals
            Ci.TruncDate = TruncDateField
            Ci.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Always truncates, whatever the caller may pass elsewhere to the range method.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsDate(value) Then
            Exit Sub
        End If

        Dim Ci As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        Ci.colname = "Mod_DT"
        Ci.value = CDate(value)
        Ci.op = DataqueryOps._Equals
        Ci.TruncDate = True
        Ci.DataType = "DateTime"

    End Sub
    ''' <summary>
    ''' No validation of the Date argument; each call adds its own criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Pairs with GreaterThan as two independent criteria on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Always adds the null test for Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isnull)
        Exit Sub
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Forwards the untrimmed value with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)

    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)

    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only in the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Option codes follow the same order as the other text columns, so an empty code always means
    ''' exact match without the flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The list must not be Nothing; its strings become StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Mod_BY"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' No input and no guard, so the criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted; nothing restricts it to particular letters, so "Y", "y" or
    ''' "yes" are all passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)

    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' "C", "E", "SW", "EW" and "ENC" choose the operator for Activ_YN; an empty or Nothing code
    ''' gives exact match, and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' A list like {"Y","N"} becomes one InQuery criterion; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Activ_YN"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test with an empty operand and the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Adds an equality only for nonzero numeric text, e.g. "3" becomes 3D, while "0" and blank
    ''' input are ignored.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Zero and negatives pass; the string is forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' No per-entry checks; the list is used only if it has at least one item.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Accounting_Dept_ID"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Always adds the null test for Accounting_Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.isnull)
        Exit Sub
    End Sub

    Public Sub SetWhere_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Same screen as the other ID columns: the OrElse chain stops at the first failing test, so
    ''' CDbl never sees non-numeric text.
    ''' </summary>
    Public Sub SetWhere_Mfg_Labor_Accounting_Account_ID_Equals(ByVal value As String)

        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mfg_Labor_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Forwards the string with the "Decimal" tag and no conversion.
    ''' </summary>
    Public Sub SetWhere_Mfg_Labor_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mfg_Labor_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion through NewQueryCriteria; an empty list returns without one.
    ''' </summary>
    Public Sub SetWhere_Mfg_Labor_Accounting_Account_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim CriteriaItem As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        CriteriaItem.colname = "Mfg_Labor_Accounting_Account_ID"
        CriteriaItem.op = DataqueryOps.InQuery
        CriteriaItem.StaticInValues = values

    End Sub

    ''' <summary>
    ''' The empty operand is a placeholder; the isnull operator selects the test.
    ''' </summary>
    Public Sub SetWhere_Mfg_Labor_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_Labor_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnull)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Mirror of the IsNull method with the isnotnull operator.
    ''' </summary>
    Public Sub SetWhere_Mfg_Labor_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Labor_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


End Class
