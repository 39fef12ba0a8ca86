' Builds the WHERE conditions for a search over inventory adjustment records by adding criteria to
' the DataQuery inherited from BaseQueryHelper, so a caller can invoke any mix of these setters
' before the base class runs the query. Most columns get a family of setters. Text columns get
' exact, contains, starts-with, ends-with, no-case and null tests, plus a dispatcher keyed by an
' option code. Date columns get exact, range, date-only, greater-than and null tests. The ID gets
' numeric tests and a subquery match on UPC codes. In setters that take text, blank or unparsable
' input returns without adding a condition, so an empty search field never narrows the result.
Imports GalriVik
Public Class InventoryAdjustQueryHelper
    Inherits BaseQueryHelper


    ''查询SKU（Inventory_Adjust_Dtl 对应的 Item_ID）或UPC 的Inventory_Adjust_ID
    Public Sub SetWhere_Inventory_Adjust_ID_IN_SKUorUPC(ByVal UPC As String)

        ' Like the other setters, a Nothing or whitespace-only UPC adds no condition.
        If UPC Is Nothing OrElse String.IsNullOrEmpty(UPC.Trim) Then
            Exit Sub
        End If
        ' The outer criterion tests Inventory_Adjust_ID with the InQuery operator against the IDs
        ' the named subquery returns. The UPC test is carried in that subquery's own criteria list
        ' rather than on the outer query.
        Dim objQuery As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

        objQuery.colname = "Inventory_Adjust_ID"
        objQuery.op = DataqueryOps.InQuery


        ' The join maps each detail line's Item_ID to its UPC rows, so an adjustment qualifies
        ' when any of its detail lines has an item with the given UPC. An item with several
        ' matching rows can return the same ID more than once, which an IN test tolerates.
        objQuery.NamedSubQuery = "Select Inventory_Adjust_ID from Inventory_Adjust_Dtl INNER JOIN UPC ON UPC.Item_ID = Inventory_Adjust_Dtl.Item_ID"
        ' Created with New and attached only to NameSubQueryCriteria, so the condition on
        ' UPC.UPC_TX applies to the subquery's rows.
        Dim CondtionQuery As New DataQueryCriteria()
        CondtionQuery.colname = "UPC.UPC_TX"
        CondtionQuery.op = DataqueryOps._Equals
        ' Trim is used above only to test for blankness, so the UPC is compared exactly as passed,
        ' including any surrounding spaces.
        CondtionQuery.value = UPC
        objQuery.NameSubQueryCriteria.Add(CondtionQuery)
    End Sub

    ''' <summary>
    ''' Text that is non-numeric or numerically zero adds nothing, so "0" behaves like an empty
    ''' field. For example, "12" passes both checks, converts to the Decimal 12 and yields
    ''' Inventory_Adjust_ID = 12.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                Me.m_DataQuery.AddCriteria("Inventory_Adjust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only numeric text adds a condition. Unlike the Equals setter, zero is not filtered out, so
    ''' "0" yields an Inventory_Adjust_ID greater-than-zero test.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Inventory_Adjust_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The IsNull operator needs no operand, so String.Empty fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Adjust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Passes no trailing flag to AddCriteria, which is the only difference from
    ''' SetWhere_Name_TX_EqualsNoCase below.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith each pass True as the last AddCriteria argument, the same
    ''' flag that EqualsNoCase adds to an equality test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption: "C" means contains, "E" or empty means the unflagged equality,
    ''' "SW" means starts-with, "EW" means ends-with and "ENC" means the flagged equality. VB string
    ''' comparison treats Nothing as an empty string, so a Nothing option takes the "E" branch. An
    ''' unrecognised code such as "X" falls through every branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The branches are tested in order, and the first match wins.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Gives the status code the same set of text setters as Name_TX. Here too, a blank value adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_Sts_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Adjust_Sts_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Adjust_Sts_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Adjust_Sts_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Adjust_Sts_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. For example, a value of "OP" with option
    ''' "SW" adds a starts-with test matching codes that begin with OP.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches rows whose Ref_Adjust_Sts_CD has no value at all. An empty-string code is not tested
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_Sts_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsDate guards CDate, which throws on text it cannot parse, so text such as "abc" adds
    ''' nothing. Both follow the current culture's date formats. TruncDate is not set on this path,
    ''' so the converted value, including any time of day, is what gets compared.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Me.m_DataQuery.AddCriteria("Inventory_Adjust_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This two-argument overload passes True for TruncDateField, so callers who compare by
    ''' calendar day can omit it.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Inventory_Adjust_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue alone decides whether anything is added. A blank start adds nothing, even when
    ''' EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both ends are dates, a between criterion spans them. When EndValue is blank,
            ' Nothing or unparsable, IsDate fails and the ElseIf below turns the start into a
            ' single-date equality, so a half-filled range searches just that date.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Fields are set on the object returned by NewQueryCriteria instead of being
                ' passed to AddCriteria, because AddCriteria as called here carries no end value
                ' or TruncDate.
                Dim objQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                objQuery.colname = "Inventory_Adjust_DT"
                objQuery.value = CDate(StartValue)
                objQuery.Endvalue = CDate(EndValue)
                objQuery.op = DataqueryOps.between
                ' TruncDate comes from the caller, so the same range can compare on the date part
                ' only or on the full timestamp.
                objQuery.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim objQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                objQuery.colname = "Inventory_Adjust_DT"
                objQuery.value = CDate(StartValue)
                objQuery.op = DataqueryOps._Equals
                objQuery.TruncDate = TruncDateField
                objQuery.DataType = "DateTime"
            End If

        End If
    End Sub

    'For query string compare data by date only.
    Public Sub SetWhere_Inventory_Adjust_DT_DateTrunc(ByVal value As String)
        ' Builds the same criterion as the start-only branch of the Range method, except that
        ' TruncDate is always True. Two values on the same day but at different times can
        ' therefore both match.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim objQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                objQuery.colname = "Inventory_Adjust_DT"
                objQuery.value = CDate(value)
                objQuery.op = DataqueryOps._Equals
                objQuery.TruncDate = True
                objQuery.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than text, so there is no blank or parse check, and every call adds
    ''' a strictly-greater condition.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Inventory_Adjust_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Matches rows whose Inventory_Adjust_DT has no value. String.Empty is only the placeholder
    ''' operand that IsNull ignores.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Adjust_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirrors the Inventory_Adjust_DT equality setter for the creation date. A value that IsDate
    ''' rejects is silently dropped rather than raising an error.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, the same as the Inventory_Adjust_DT overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' For example, a valid StartValue and EndValue with TruncDateField False compare full
    ''' timestamps. A valid StartValue with an EndValue of "abc" becomes an equality on the start
    ''' date alone.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim objQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                objQuery.colname = "Creat_DT"
                objQuery.value = CDate(StartValue)
                objQuery.Endvalue = CDate(EndValue)
                objQuery.op = DataqueryOps.between
                objQuery.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim objQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                objQuery.colname = "Creat_DT"
                objQuery.value = CDate(StartValue)
                objQuery.op = DataqueryOps._Equals
                objQuery.TruncDate = TruncDateField
                objQuery.DataType = "DateTime"
            End If

        End If
    End Sub

    'For query string compare data by date only.
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Forces TruncDate to True whatever the time of day in the input, so a value carrying a
        ' time still selects the whole day's rows.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim objQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                objQuery.colname = "Creat_DT"
                objQuery.value = CDate(value)
                objQuery.op = DataqueryOps._Equals
                objQuery.TruncDate = True
                objQuery.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the strictly-greater test on Creat_DT unconditionally, with no blank or parse check.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The creator column gets the same text setters. Values are compared as passed, without
    ''' trimming, so " ABC" and "ABC" are different search values.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same option table as SetWhere_Name_TX. For example, a value of "adm" with option
    ''' "C" adds the flagged contains test, and a Nothing option adds the unflagged exact match.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects rows where Creat_BY has no value.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The modification date follows the same pattern as Creat_DT: IsDate gates CDate, and a blank
    ''' or unparsable value adds no condition.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue must be non-blank and a valid date, or nothing is added. EndValue only chooses
    ''' between the between test and the single-date equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim objQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                objQuery.colname = "Mod_DT"
                objQuery.value = CDate(StartValue)
                objQuery.Endvalue = CDate(EndValue)
                objQuery.op = DataqueryOps.between
                objQuery.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim objQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                objQuery.colname = "Mod_DT"
                objQuery.value = CDate(StartValue)
                objQuery.op = DataqueryOps._Equals
                objQuery.TruncDate = TruncDateField
                objQuery.DataType = "DateTime"
            End If

        End If
    End Sub

    'For query string compare data by date only.
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' A date-only equality: TruncDate is fixed at True and DataType is set explicitly to
        ' DateTime.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim objQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                objQuery.colname = "Mod_DT"
                objQuery.value = CDate(value)
                objQuery.op = DataqueryOps._Equals
                objQuery.TruncDate = True
                objQuery.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every call adds Mod_DT greater than the given DateTime. Passing the same value twice adds
    ''' the condition twice.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Selects rows where Mod_DT has no value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The modifier column gets the same text setters as Creat_BY. A blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes. An empty QueryOption is caught by the "E" branch, giving the
    ''' unflagged exact match.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is handled as free text like the other string columns. Nothing restricts the value
    ''' to a particular set of codes, so any non-blank text is passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For example, a value of "Y" with option "E" adds Activ_YN = "Y", and with option "ENC" adds
    ''' the same equality with the extra True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects rows where Activ_YN has no value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Status column gets the same text setters. A blank value adds nothing, so a cleared
    ''' status filter leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Status_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Status_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Status_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Status_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Status_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same option table as SetWhere_Name_TX. Each call adds at most one criterion, and
    ''' repeated calls add further criteria instead of replacing earlier ones.
    ''' </summary>
    Public Sub SetWhere_Status(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects rows where Status has no value, using String.Empty as the placeholder operand.
    ''' </summary>
    Public Sub SetWhere_Status_IsNull()
        Me.m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
