' Builds filter criteria for a query over inventory receive detail rows, with one public method
' per column and comparison kind. Each method adds to the query object inherited from
' BaseQueryHelper. Numeric and date inputs arrive as strings and are screened with IsNumeric or
' IsDate, so blank, non-numeric or unparseable input adds no criterion instead of raising. Most
' methods call m_DataQuery.AddCriteria with a column name, value, data type tag and operator.
' List, range and date-truncation filters instead take a criterion from NewQueryCriteria and set
' its fields directly. The only calls between methods are the two-argument Range overloads
' forwarding to the three-argument ones, and nothing in this class removes or replaces a criterion
' once added.
Imports GalriVik

''' <summary>
''' Declares no fields of its own: m_DataQuery and the DataQuery property are both inherited, and
''' the methods below use one or the other with no pattern tied to the operator. Column names are
''' passed as literal strings, so renaming a column means editing every literal in its region.
''' </summary>
Public Class InventoryReceiveDtlQueryHelper
    Inherits GalriVik.BaseQueryHelper

        ''' <summary>
        ''' Builds a criterion with the same column, operator and values as
        ''' SetWhere_PO_Dtl_ID_IN_List in the PO_Dtl_ID region, so calling both adds the IN
        ''' condition twice. An empty list adds nothing, and a Nothing list throws when Count is
        ''' read.
        ''' </summary>
        Public Sub SetWhere_PO_DTL_ID_IN_List2(ByVal values As List(Of String))
            If values.Count > 0 Then
                ' The criterion is filled in place after NewQueryCriteria returns it; no
                ' AddCriteria call follows, unlike the scalar filters further down.
                Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                qcrit.colname = "PO_Dtl_ID"
                qcrit.op = DataqueryOps.InQuery
                ' The strings are stored as given; nothing here parses them or checks that they
                ' are numeric, although the column is tagged "Decimal" elsewhere.
                qcrit.StaticInValues = values
            End If
        End Sub

#Region " Inventory_Receive_Dtl_ID "
    ''' <summary>
    ''' Adds an equality filter only for a non-blank numeric string whose value is not zero, so "0"
    ''' or "0.00" is handled as if no input were given rather than as a request for ID zero. For
    ''' "42", CDbl gives 42, the guard passes, and CDec(value) sends the Decimal 42 with the
    ''' "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_Equals(ByVal value As String)
        ' The tests are chained with AndAlso, so Trim is never called on Nothing and CDbl runs
        ' only after IsNumeric has passed; that order is what keeps bad input from throwing.
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals form, this passes the raw string rather than CDec(value), and zero is
    ''' allowed, so "0" produces a greater-than-zero criterion carrying the text "0".
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds an IN filter built from the caller's strings. An empty list leaves the query unchanged,
    ''' and passing Nothing throws when Count is read.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Inventory_Receive_Dtl_ID"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and has no guard, so each call adds a criterion. The "Decimal" tag matches
    ''' the other filters for this column.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same unguarded pattern as IsNull; calling both for one column adds both criteria, since
    ''' neither checks what the query already holds.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " PO_Dtl_ID "
    ''' <summary>
    ''' Same guard as the other numeric Equals filters. Input such as " 7 " passes, because the
    ''' blank test trims only a copy and IsNumeric accepts the padding, and CDec then yields 7.
    ''' </summary>
    Public Sub SetWhere_PO_Dtl_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("PO_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Negative input such as "-3" passes IsNumeric and is forwarded unchanged as the string "-3",
    ''' so the criterion's value stays text here.
    ''' </summary>
    Public Sub SetWhere_PO_Dtl_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("PO_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Identical in effect to SetWhere_PO_DTL_ID_IN_List2; both set colname "PO_Dtl_ID", the
    ''' InQuery operator and the given list.
    ''' </summary>
    Public Sub SetWhere_PO_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "PO_Dtl_ID"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional; each call adds one more null test on PO_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_PO_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("PO_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PO_Dtl_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("PO_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Qty_NR "
    ''' <summary>
    ''' Because zero is screened out, "0", "0.0" and "-0" all give CDbl 0 and add nothing, so an
    ''' exact-zero quantity filter needs another route such as GreaterThan or IsNull.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "2.5" passes IsNumeric and goes to AddCriteria as text; no decimal conversion happens in
    ''' this method.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Any duplicates in the list are kept as given; the method only checks that the list has at
    ''' least one entry.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Qty_NR"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Cost_NR "
    ''' <summary>
    ''' For "19.99", CDbl gives a non-zero value so the guard passes, and CDec supplies 19.99 as an
    ''' exact Decimal for the comparison value.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the caller's text straight through after the IsNumeric check, so whatever numeric
    ''' format IsNumeric accepted reaches AddCriteria unchanged.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Works like the other list filters; values are strings even for this numeric column, with no
    ''' IsNumeric screening per entry.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Cost_NR"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Cost_NR whatever the state of the query.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Location_ID "
    ''' <summary>
    ''' Rejects blank, non-numeric and zero input before converting; "abc" fails IsNumeric and "0"
    ''' fails the non-zero test, so neither adds a criterion or throws.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Has no zero check, so "0" gives a Location_ID greater-than-zero filter, something the Equals
    ''' form would have skipped.
    ''' </summary>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Count is read before anything else, so a Nothing list throws here, while an empty list
    ''' simply returns.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Location_ID"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Location_ID without any guard.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Location_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Creat_DT "
    ''' <summary>
    ''' Accepts any string IsDate can parse, and CDate converts it under the same rules. No
    ''' TruncDate is set on this path, unlike SetWhere_Creat_DT_DateTrunc, so the full Date value
    ''' including any time part is passed.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField set to True, so callers who omit the flag get the truncating
    ''' form of the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Adds nothing unless StartValue is non-blank. When both strings parse as dates it adds a
    ''' BETWEEN criterion from start to end; when only the start parses it adds an equality
    ''' criterion on the start; when the start does not parse nothing is added, even if the end
    ''' does. EndValue is not tested for Nothing first, but IsDate(Nothing) returns False, so a
    ''' missing end takes the single-date branch.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' No ordering check is made between the two dates; a start later than the end is
                ' passed to BETWEEN as given.
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Creat_DT"
                qcrit.value = CDate(StartValue)
                qcrit.Endvalue = CDate(EndValue)
                ' This branch sets no DataType, while the single-date branch below sets
                ' "DateTime".
                qcrit.op = DataqueryOps.BETWEEN
                qcrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' For the day specified in StartValue
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Creat_DT"
                qcrit.value = CDate(StartValue)
                qcrit.op = DataqueryOps._Equals
                qcrit.TruncDate = TruncDateField
                ' The DataType is set here explicitly because this criterion is built field by
                ' field rather than through AddCriteria, which takes the type tag as an argument.
                qcrit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same result as the single-date branch of SetWhere_Creat_DT_Range with TruncDateField forced
    ''' to True, but reached without needing an end value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qcrit.colname = "Creat_DT"
            qcrit.value = CDate(value)
            qcrit.op = DataqueryOps._Equals
            qcrit.TruncDate = True
            qcrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than a string, so there is no parsing or validation and each call adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Pairing this with GreaterThan gives two separate strict comparisons, unlike the single
    ''' BETWEEN criterion the Range method builds.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Creat_BY "
    ''' <summary>
    ''' String filters only check that the trimmed value is non-blank, but they pass the untrimmed
    ''' value, so " abc " is compared with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes a fifth argument of True, as the StartsWith, EndsWith and EqualsNoCase forms do and
    ''' the plain Equals form does not.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from QueryOption: "C" contains, "E" or empty equals without the flag,
    ''' "SW" starts-with, "EW" ends-with, "ENC" equals with the flag. Any other code adds nothing. A
    ''' Nothing QueryOption compares equal to String.Empty in Visual Basic, so it takes the "E"
    ''' branch. For example, value "ab" with option "SW" adds a Startswith criterion with the flag
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The = comparison on QueryOption follows the project's Option Compare setting; under
            ' the default binary setting "c" in lower case matches no branch.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the IN criterion through the DataQuery property, while the scalar filters in this
    ''' region go through m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Creat_BY"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Creat_BY with the "String" tag, unconditionally.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Mod_DT "
    ''' <summary>
    ''' Same shape as the Creat_DT Equals filter: IsDate gates the call, so text such as "soon" adds
    ''' nothing rather than making CDate throw.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True; pass False through the three-argument overload to keep
    ''' that flag off.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The outer test covers only StartValue; EndValue matters only in choosing between the BETWEEN
    ''' branch and the single-date branch. For example, a parseable start with EndValue "n/a" gives
    ''' an equality criterion on the start date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Mod_DT"
                qcrit.value = CDate(StartValue)
                ' Endvalue is set only in this branch; the single-date criterion below leaves it
                ' unset.
                qcrit.Endvalue = CDate(EndValue)
                qcrit.op = DataqueryOps.BETWEEN
                qcrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' For the day specified in StartValue
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Mod_DT"
                qcrit.value = CDate(StartValue)
                qcrit.op = DataqueryOps._Equals
                qcrit.TruncDate = TruncDateField
                qcrit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is always True here, regardless of any caller preference, and the criterion uses
    ''' the equality operator.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qcrit.colname = "Mod_DT"
            qcrit.value = CDate(value)
            qcrit.op = DataqueryOps._Equals
            qcrit.TruncDate = True
            qcrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Unvalidated because the parameter is already a Date; the caller is responsible for the value
    ''' it passes.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds a strict less-than comparison on Mod_DT each time it is called.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on Mod_DT with the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Mod_BY "
    ''' <summary>
    ''' Blank input such as "   " fails the trimmed test and adds nothing; otherwise the exact
    ''' string, padding included, is the comparison value.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The contains operator receives the value as given; no wildcard characters are added or
    ''' escaped in this method.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as the other dispatchers. Option "E" with "jsmith" adds an equality
    ''' criterion without the trailing flag, while "ENC" with the same value adds one with the flag
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value guard runs before any option test, so a blank value adds nothing whatever
            ' QueryOption holds.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list's strings become StaticInValues without being trimmed, while the single-value
    ''' filters at least reject all-blank input.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Mod_BY"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Mod_BY; no value is read from the caller.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Activ_YN "
    ''' <summary>
    ''' Although the column is tested elsewhere with equals, contains and list filters, no check
    ''' here restricts the value to any particular set of codes; any non-blank string is accepted.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' On a short code column a contains filter can match more than one code; the value is still
    ''' passed unchanged with the trailing flag True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches like the other string columns; for value "Y" and option "ENC" it adds an equality
    ''' criterion with the flag True, and for option "X" it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suited to matching several codes at once; an empty list adds nothing, so callers need not
    ''' check for it first.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Activ_YN"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Inventory_Receive_ID "
    ''' <summary>
    ''' The guard makes "0" a no-op; only a non-zero numeric string such as "1005" reaches CDec and
    ''' becomes the Decimal 1005.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Inventory_Receive_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards the string after the IsNumeric check without converting it, so the criterion's
    ''' value is text rather than Decimal.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any list with at least one entry; the entries are not checked to be numeric here.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Inventory_Receive_ID"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Inventory_Receive_ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Receive_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Item_ID "
    ''' <summary>
    ''' Same numeric guard as the other ID filters; a value like "12abc" fails IsNumeric and is
    ''' ignored without raising.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative inputs are allowed here, unlike the Equals form, because only blankness
    ''' and IsNumeric are checked.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion from strings; nothing here removes duplicates or blank entries.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Item_ID"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Style_TX "
    ''' <summary>
    ''' The value is not trimmed or changed in case before being handed to AddCriteria; only the
    ''' emptiness test trims a copy.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A value consisting of a single non-blank character still passes and becomes a contains
    ''' filter with the flag True.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An unrecognised option such as "X" falls through every branch and adds no criterion, with no
    ''' error raised.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is attached as given; string content is not validated.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Style_TX"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Size_TX "
    ''' <summary>
    ''' Blank-only text is refused, but any other value, including one with spaces inside or around
    ''' it, is used exactly as supplied.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Same contains pattern as the other text columns, passing True as the trailing argument.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Empty or Nothing QueryOption gives a plain equality filter through the "E" branch, since
    ''' that branch also tests for String.Empty.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads values.Count first, so a Nothing list throws here and an empty list simply returns.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Size_TX"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Size_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Mfg_ID "
    ''' <summary>
    ''' Screens zero like the other numeric Equals filters; "5" becomes Decimal 5 through CDec after
    ''' CDbl confirms it is non-zero.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The text is not converted, so "5" and "5.0" reach AddCriteria as different strings even
    ''' though they are equal numbers.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list for Mfg_ID; entries stay strings.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Mfg_ID"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Color_ID "
    ''' <summary>
    ''' Because CDbl is evaluated only after IsNumeric succeeds, a non-numeric string cannot raise a
    ''' conversion error here.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than filter on Color_ID; allows zero and negatives and keeps the value as text.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Built through NewQueryCriteria like the other list filters rather than through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Color_ID"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Vendor_Name_TX "
    ''' <summary>
    ''' Passes the untrimmed name, so a trailing space typed by a user becomes part of the compared
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains filter on Vendor_Name_TX; the value is passed as given along with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the same five codes. For example, ("Acme", "C") adds a contains criterion with
    ''' the flag True, and ("Acme", "EW") adds an ends-with criterion with the flag True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filter on Vendor_Name_TX; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Vendor_Name_TX"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Color_Name_TX "
    ''' <summary>
    ''' Equality without the trailing flag, the same call the dispatcher makes for "E" or an empty
    ''' option.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains filter on Color_Name_TX; the value goes to AddCriteria together with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatcher logic as the other string columns: the value guard runs first, then the
    ''' option picks the operator, and unknown options add nothing.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Color_Name_TX; entries are used as supplied.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Color_Name_TX"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " ItemNum "
    ''' <summary>
    ''' ItemNum is handled as text, so values such as "00123" keep their leading zeros instead of
    ''' being parsed as numbers.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A partial item number goes through as a contains filter with the flag True.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with filter on ItemNum using the same trailing True flag as the contains form.
    ''' </summary>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Applies the shared option codes to ItemNum; for ("A1", "E") it adds plain equality, and for
    ''' ("A1", "ENC") it adds equality with the flag True.
    ''' </summary>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List entries are strings, matching the "String" tag the scalar ItemNum filters use.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "ItemNum"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNull()
        Me.m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ItemNum_IsNotNull()
        Me.m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Ref_Unit_CD "
    ''' <summary>
    ''' Although the name ends in _CD, the column is handled as numeric: only a non-zero numeric
    ''' string such as "3" is converted with CDec and added.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the numeric text unconverted with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on Ref_Unit_CD with no per-entry numeric check.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Ref_Unit_CD"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Ref_Unit_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Name_TX "
    ''' <summary>
    ''' Any non-blank text is accepted and sent unchanged for plain equality.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains filter on Name_TX with the trailing flag True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option-driven filter on Name_TX; an empty value returns before QueryOption is examined.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Name_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Name_TX"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Received_Qty "
    ''' <summary>
    ''' A received quantity of exactly zero cannot be filtered with this method, because CDbl of "0"
    ''' is 0 and the guard skips it.
    ''' </summary>
    Public Sub SetWhere_Received_Qty_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Received_Qty", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use this with "0" to keep rows above zero; unlike the Equals form, zero is accepted here.
    ''' </summary>
    Public Sub SetWhere_Received_Qty_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Received_Qty", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on Received_Qty as strings.
    ''' </summary>
    Public Sub SetWhere_Received_Qty_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Received_Qty"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Received_Qty.
    ''' </summary>
    Public Sub SetWhere_Received_Qty_IsNull()
        Me.m_DataQuery.AddCriteria("Received_Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Received_Qty_IsNotNull()
        Me.m_DataQuery.AddCriteria("Received_Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " PO_Qty "
    ''' <summary>
    ''' Same zero-skipping guard as Received_Qty; "12" becomes Decimal 12 and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_PO_Qty_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("PO_Qty", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than filter on PO_Qty with the text passed as given.
    ''' </summary>
    Public Sub SetWhere_PO_Qty_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("PO_Qty", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on PO_Qty; no numeric check per entry.
    ''' </summary>
    Public Sub SetWhere_PO_Qty_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "PO_Qty"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on PO_Qty.
    ''' </summary>
    Public Sub SetWhere_PO_Qty_IsNull()
        Me.m_DataQuery.AddCriteria("PO_Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PO_Qty_IsNotNull()
        Me.m_DataQuery.AddCriteria("PO_Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " VendorPartNo "
    ''' <summary>
    ''' Vendor part numbers are text, so a mix of letters and digits is accepted and passed
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains filter on VendorPartNo with the flag True.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the shared codes; for ("X-100", "SW") it adds a starts-with criterion with the
    ''' flag True.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on VendorPartNo; entries are not trimmed.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "VendorPartNo"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on VendorPartNo.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        Me.m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_VendorPartNo_IsNotNull()
        Me.m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Warehouse_ID "
    ''' <summary>
    ''' Non-zero numeric text only; "2" becomes Decimal 2, while blank or "0" input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than filter on Warehouse_ID; the string is not converted.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on Warehouse_ID; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Warehouse_ID"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Warehouse_ID.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Case_Qty_NR "
    ''' <summary>
    ''' Zero is treated as absent input here, as for the other numeric Equals filters.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Case_Qty_NR with the raw numeric text.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on Case_Qty_NR with string entries.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Case_Qty_NR"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Case_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Case_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Product_Exp_DT "
    ''' <summary>
    ''' Exact-date filter with no truncation flag set; IsDate gates the call, so unparseable text
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True, as the other two-argument Range overloads do.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds BETWEEN when both strings parse as dates, an equality criterion on the start when
    ''' only the start parses, and nothing when the start is blank or does not parse. For example, a
    ''' parseable start with EndValue Nothing gives the equality criterion, because IsDate(Nothing)
    ''' is False.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Product_Exp_DT"
                qcrit.value = CDate(StartValue)
                qcrit.Endvalue = CDate(EndValue)
                ' BETWEEN takes value and Endvalue as the two bounds; the order the caller
                ' supplied them in is kept.
                qcrit.op = DataqueryOps.BETWEEN
                qcrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' For the day specified in StartValue
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Product_Exp_DT"
                qcrit.value = CDate(StartValue)
                qcrit.op = DataqueryOps._Equals
                qcrit.TruncDate = TruncDateField
                qcrit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets TruncDate to True and uses equality, the same criterion the Range method builds for a
    ''' lone start date when its flag is True.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qcrit.colname = "Product_Exp_DT"
            qcrit.value = CDate(value)
            qcrit.op = DataqueryOps._Equals
            qcrit.TruncDate = True
            qcrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on Product_Exp_DT; since the argument is already a Date, there is no
    ''' guard.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than on Product_Exp_DT, added on each call.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on Product_Exp_DT.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Discount_DT "
    ''' <summary>
    ''' Parses with IsDate and CDate; the parsed Date, time part included, is what reaches
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Discount_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Discount_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three-way logic as the other Range methods, applied to Discount_DT: BETWEEN for two
    ''' valid dates, equality on the start for one, and nothing when the start is missing or
    ''' unparseable.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Discount_DT"
                qcrit.value = CDate(StartValue)
                qcrit.Endvalue = CDate(EndValue)
                qcrit.op = DataqueryOps.BETWEEN
                qcrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' For the day specified in StartValue
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Discount_DT"
                qcrit.value = CDate(StartValue)
                qcrit.op = DataqueryOps._Equals
                qcrit.TruncDate = TruncDateField
                qcrit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate True on an equality criterion for Discount_DT, whatever time part the
    ''' parsed value carries.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qcrit.colname = "Discount_DT"
            qcrit.value = CDate(value)
            qcrit.op = DataqueryOps._Equals
            qcrit.TruncDate = True
            qcrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Discount_DT with no validation.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Discount_DT with no validation.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on Discount_DT.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Discount_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Discount_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Discount_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Last_Sellable_DT "
    ''' <summary>
    ''' Only text that IsDate accepts is converted; otherwise the method returns without a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Last_Sellable_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Last_Sellable_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Applies the shared Range logic to Last_Sellable_DT; pass False as the third argument to
    ''' leave TruncDate off for both branches.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Last_Sellable_DT"
                qcrit.value = CDate(StartValue)
                qcrit.Endvalue = CDate(EndValue)
                qcrit.op = DataqueryOps.BETWEEN
                qcrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' For the day specified in StartValue
                Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcrit.colname = "Last_Sellable_DT"
                qcrit.value = CDate(StartValue)
                qcrit.op = DataqueryOps._Equals
                qcrit.TruncDate = TruncDateField
                qcrit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality with TruncDate True on Last_Sellable_DT, set through the criterion's fields rather
    ''' than AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qcrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qcrit.colname = "Last_Sellable_DT"
            qcrit.value = CDate(value)
            qcrit.op = DataqueryOps._Equals
            qcrit.TruncDate = True
            qcrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Last_Sellable_DT; the Date argument is used as given.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Last_Sellable_DT; combine it with GreaterThan for two separate strict bounds.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on Last_Sellable_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Sellable_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Last_Sellable_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Sellable_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Serial_TX "
    ''' <summary>
    ''' Serial values are text, so "0001" is compared as written without being parsed as a number.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains filter on Serial_TX with the trailing flag True.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Serial_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Serial_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Serial_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option-driven serial filter; an option the chain does not list, or one with different letter
    ''' case under binary comparison, adds nothing.
    ''' </summary>
    Public Sub SetWhere_Serial_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Serial_TX; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Serial_TX"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Serial_TX.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Serial_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Ref_Item_CD "
    ''' <summary>
    ''' Ref_Item_CD is handled as text here, unlike Ref_Unit_CD, which uses the numeric guard and
    ''' "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains filter on Ref_Item_CD with the flag True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the shared option codes; a blank value returns before the option is looked at.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Ref_Item_CD with string entries.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Ref_Item_CD"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Discontinued_YN "
    ''' <summary>
    ''' Any non-blank string is accepted; no check limits the value to particular codes.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains filter on Discontinued_YN with the flag True.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For ("N", "E") it adds equality without the flag, and for ("n", "ENC") it adds equality with
    ''' the flag True; other codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Discontinued_YN; entries are used as supplied.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Discontinued_YN"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Discontinued_YN.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Order_Multiple_NR "
    ''' <summary>
    ''' Zero is screened out, so "0" adds nothing, while "6" becomes Decimal 6.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Order_Multiple_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Order_Multiple_NR with the raw text.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Order_Multiple_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on Order_Multiple_NR as strings.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Order_Multiple_NR"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Order_Multiple_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Multiple_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Order_Multiple_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_Multiple_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Skid_NR "
    ''' <summary>
    ''' Non-zero numeric text only; blank, non-numeric and zero input are skipped without error.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Skid_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Skid_NR; zero is allowed here.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Skid_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on Skid_NR; Nothing throws on Count and an empty list returns.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Skid_NR"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Skid_NR.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Skid_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Warehouse_Item_Detail_ID "
    ''' <summary>
    ''' Converts with CDec only after IsNumeric and the non-zero test pass, so "88" becomes Decimal
    ''' 88 and "0" is ignored.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Item_Detail_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Warehouse_Item_Detail_ID with the string unconverted.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Item_Detail_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on Warehouse_Item_Detail_ID; entries are not checked to be numeric.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Item_Detail_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Warehouse_Item_Detail_ID"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Warehouse_Item_Detail_ID.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Item_Detail_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_Item_Detail_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Ref_Receive_Sts_CD "
    ''' <summary>
    ''' Status codes are compared as text; the untrimmed value is passed, so padding is part of the
    ''' comparison.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains filter on Ref_Receive_Sts_CD with the flag True.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Receive_Sts_CD_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Receive_Sts_CD_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Receive_Sts_CD_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the shared codes for status; for ("R", "E") or ("R", "") it adds plain
    ''' equality, and for ("R", "ENC") it adds equality with the flag True.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An IN list is the way to match several statuses in one criterion; an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qcrit.colname = "Ref_Receive_Sts_CD"
            qcrit.op = GalriVik.DataqueryOps.InQuery
            qcrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Ref_Receive_Sts_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Ref_Receive_Sts_CD, unconditionally like the other IsNotNull
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
