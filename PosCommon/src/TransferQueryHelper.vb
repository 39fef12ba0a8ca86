' Turns caller-supplied filter values, usually raw strings from a search form, into query criteria
' for transfer records, one column and one comparison per public method. Each setter either calls
' m_DataQuery.AddCriteria with a column name, a value, a type label ("String", "Decimal" or
' "DateTime") and an operator, or takes a criteria object from NewQueryCriteria and sets its
' fields. A Nothing or whitespace-only input makes most setters return without adding anything, so
' callers can pass empty fields and have them ignored. No setter returns a value or depends on
' another having run first, so a caller builds a filter by calling as many setters as it needs in
' any order.
Imports GalriVik
''' <summary>
''' The class declares no fields of its own. Every setter changes only m_DataQuery, or objects
''' obtained from NewQueryCriteria, neither of which is declared in this class, so one instance
''' collects the criteria for one query.
''' </summary>
Public Class TransferQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Does nothing itself; any setup of the inherited query state comes from the implicit call to
    ''' BaseQueryHelper's parameterless constructor.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Matches transfers that contain at least one detail line whose item has the given UPC code.
    ''' It does this by nesting a second criterion inside the first rather than adding two separate
    ''' top-level criteria.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IN_SKUorUPC(UPC As String)
        ' The outer criterion requires Transfer_ID to appear in the result of a fixed subquery,
        ' which joins Transfer_Dtl to UPC on Item_ID so that every transfer detail row is paired
        ' with its item's UPC codes.
        Dim dqMaster As DataQueryCriteria = DataQuery.NewQueryCriteria()
        dqMaster.colname = "Transfer_ID"
        dqMaster.op = DataqueryOps.InQuery
        dqMaster.NamedSubQuery = "Select Transfer_ID from Transfer_Dtl INNER JOIN UPC ON UPC.Item_ID = Transfer_Dtl.Item_ID"

        ' Created with New rather than NewQueryCriteria, so this criterion exists only inside the
        ' outer criterion's sub-query list. The column is table-qualified as UPC.UPC_TX because
        ' the subquery reads two tables.
        Dim dqUPC As New DataQueryCriteria
        dqUPC.colname = "UPC.UPC_TX"
        dqUPC.op = DataqueryOps._Equals
        dqUPC.value = UPC

        ' Attaching the UPC condition to the subquery limits it to detail rows whose item carries
        ' this exact UPC_TX. UPC is not checked for Nothing or blank, so an empty string still
        ' produces an equality test on an empty code.
        dqMaster.NameSubQueryCriteria.Add(dqUPC)
    End Sub
    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws a NullReferenceException at Count. The
    ''' fields are set on the object returned by DataQuery.NewQueryCriteria, and no AddCriteria call
    ''' follows. The body is the same as SetWhere_Transfer_ID_IN_List.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_In(ids As List(Of String))

        If ids.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Transfer_ID"
            dc.op = DataqueryOps.InQuery
            ' The caller's list object itself is assigned, and InQuery is given StaticInValues
            ' here, where the UPC method gives it NamedSubQuery text instead.
            dc.StaticInValues = ids
        End If

    End Sub

    ''' <summary>
    ''' statuses goes into NamedSubQuery, the same field that holds raw SQL text in the UPC method,
    ''' so the string is used as subquery text rather than as a list of status codes. Nothing or
    ''' blank input is not filtered out here.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_Cd_IN(statuses As String)
        Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
        dc.colname = "Ref_Transfer_Sts_Cd"
        dc.op = DataqueryOps.InQuery
        dc.NamedSubQuery = statuses
    End Sub

    ''' <summary>
    ''' Unlike SetWhere_Transfer_ID_Equals, there is no guard for zero: passing 0 adds "Transfer_ID
    ''' &lt;&gt; 0". The Integer is stored directly in value without a type label.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_Not_Equals(id As Integer)
        Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
        dc.colname = "Transfer_ID"
        dc.op = DataqueryOps.NotEqual
        dc.value = id
    End Sub
#Region "Transfer_ID"

    ''' <summary>
    ''' Worked cases: " 42 " passes the blank test, IsNumeric is True, CDbl gives 42, which is
    ''' nonzero, so Transfer_ID = 42 is added as a Decimal. "0" or "0.00" passes IsNumeric but fails
    ''' the nonzero test, so zero means "no filter". "abc" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_Equals(value As String)

        If value Is Nothing Then
            Exit Sub
        End If
        ' Trim is used only for the emptiness test. The untrimmed string goes on to IsNumeric and
        ' CDec, which both accept surrounding spaces.
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            ' CDbl serves only for the zero test. The stored value is converted separately with
            ' CDec, so the criterion carries a Decimal that matches the "Decimal" type label.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Transfer_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unlike Equals, the raw string is passed with the "Decimal" label and not converted, and zero
    ''' is not excluded. "0" therefore adds Transfer_ID &gt; 0, and non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_GreaterThan(value As String)

        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Transfer_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing, and Nothing throws at Count. The list is given to StaticInValues
    ''' as is, with no numeric check on its strings.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Transfer_ID"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' IsNull compares against no value, so String.Empty only fills the value argument. The
    ''' "Decimal" label stays the same as in the other Transfer_ID setters.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IsNull()
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same placeholder value as IsNull. Only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IsNotNull()
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Name_TX"
    ''' <summary>
    ''' Nothing or whitespace-only input adds nothing. Any other text is passed untrimmed, so " A"
    ''' and "A" give different criteria. This is the only Name_TX comparison that uses the
    ''' four-argument AddCriteria overload.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as a fifth argument. Only the
    ''' plain Equals setter leaves it out.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Same guards as Contains. Only the operator changes to StartsWith.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Same guards as Contains. Only the operator changes to EndsWith.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Name_TX_Equals. The only difference is the True
    ''' fifth argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Chooses the comparison from a code: "C" for Contains, "E" or empty for Equals, "SW" for
    ''' StartsWith, "EW" for EndsWith, and "ENC" for Equals with the True flag. Each branch makes
    ''' the same call as the matching single-purpose setter above.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' The codes are compared as exact strings, so under Option Compare Binary "c" matches no
        ' branch. Because VB string equality treats Nothing as "", a Nothing QueryOption is taken
        ' by the "E" branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

        Else
            ' Any other code, for example "X", returns silently with no criterion added, so a
            ' misspelled option removes the filter instead of raising an error.
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the other IN_List setters: an empty list adds nothing, Nothing throws at
    ''' Count, and the list is assigned to StaticInValues with InQuery.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Name_TX"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' String.Empty only fills the value slot that IsNull does not use.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Ref_Transfer_Sts_CD"
    ''' <summary>
    ''' Same guards as the Name_TX setters. A blank status adds nothing, and other text is compared
    ''' exactly as given, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Like the other partial-match setters, this one passes True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_Contains(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ref_Transfer_Sts_CD_StartsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Ref_Transfer_Sts_CD_EndsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Ref_Transfer_Sts_CD_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_EqualsNoCase(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. A Nothing option selects plain Equals, and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD(value As String, QueryOption As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps._Equals, True)

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and Nothing throws at Count. The fields are set on the object
    ''' returned by DataQuery.NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Ref_Transfer_Sts_CD"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' The placeholder value String.Empty is ignored by IsNull. The type label stays "String".
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Transfer_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Source_Warehouse_ID"

    ''' <summary>
    ''' Same numeric rules as SetWhere_Transfer_ID_Equals: blank, non-numeric or zero input adds
    ''' nothing, and "7" becomes Source_Warehouse_ID = 7 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_Equals(value As String)

        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                ' CDec makes the value match the "Decimal" label. The zero check above means
                ' warehouse 0 can never be selected through this setter.
                m_DataQuery.AddCriteria("Source_Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The raw string is passed without conversion, and zero is allowed, so "0" gives
    ''' Source_Warehouse_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_GreaterThan(value As String)

        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Source_Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The strings are not checked for being numeric before they are assigned to StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Source_Warehouse_ID"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' IsNull uses the "Decimal" label and an unused String.Empty value, like the other numeric
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Source_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Destination_Warehouse_ID"

    ''' <summary>
    ''' Same rules as the Source_Warehouse_ID version: blank, non-numeric or zero input is ignored,
    ''' and other numbers are stored as Decimal.
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_Equals(value As String)

        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Destination_Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unlike Equals, there is no zero check and no conversion, so "0" adds
    ''' Destination_Warehouse_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_GreaterThan(value As String)

        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Destination_Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing, and Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Destination_Warehouse_ID"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' The placeholder value is unused by IsNull.
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Destination_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Destination_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Destination_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Transfer_DT"
    ''' <summary>
    ''' Blank or unparseable text adds nothing. IsDate is checked first so that CDate, which throws
    ''' on invalid text, is only reached with parseable input. Parsing follows the current culture.
    ''' Unlike DateTrunc, this path sets no TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Transfer_DT_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If IsDate(value) = False Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Transfer_DT", CDate(value), "DateTime", DataqueryOps._Equals)


    End Sub


    ''' <summary>
    ''' Fixes TruncDateField to True, so callers of this overload always get the truncated
    ''' comparison.
    ''' </summary>
    Public Sub SetWhere_Transfer_DT_Range(StartValue As String, EndValue As String)

        SetWhere_Transfer_DT_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>
    ''' A valid StartValue with a valid EndValue gives Between. A valid StartValue with a Nothing,
    ''' blank or invalid EndValue gives a single-date equality on StartValue. An invalid StartValue
    ''' adds nothing, even when EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_Transfer_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If StartValue Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        If IsDate(StartValue) Then
            ' IsDate(Nothing) returns False, so leaving EndValue out sends the call to the
            ' single-date branch instead of throwing.
            If IsDate(EndValue) Then
                Dim Dc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Dc.colname = "Transfer_DT"
                Dc.value = CDate(StartValue)
                Dc.Endvalue = CDate(EndValue)
                Dc.op = DataqueryOps.Between
                ' This Between branch leaves DataType as NewQueryCriteria returned it, while the
                ' single-date branch below sets "DateTime" explicitly.
                Dc.TruncDate = TruncDateField
            Else
                ' This branch has the same effect as SetWhere_Transfer_DT_DateTrunc, except that
                ' TruncDate follows the caller's flag.
                Dim Dc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Dc.colname = "Transfer_DT"
                Dc.value = CDate(StartValue)
                Dc.op = DataqueryOps._Equals
                Dc.TruncDate = TruncDateField
                Dc.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Equivalent to calling SetWhere_Transfer_DT_Range(value, Nothing). It builds an equality
    ''' criterion on the parsed date with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Transfer_DT_DateTrunc(value As String)

        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsDate(value) Then
            Dim Dc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Dc.colname = "Transfer_DT"
            Dc.value = CDate(value)
            Dc.op = DataqueryOps._Equals
            Dc.TruncDate = True
            Dc.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Takes a DateTime, so there is no parsing or blank guard. An unset DateTime is passed as is.
    ''' Each call adds its own criterion, so pairing GreaterThan with LessThan is the way to bound a
    ''' range for callers that already hold DateTime values.
    ''' </summary>
    Public Sub SetWhere_Transfer_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Transfer_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Transfer_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Transfer_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' String.Empty only fills the value slot that IsNull does not use. The type label stays
    ''' "DateTime".
    ''' </summary>
    Public Sub SetWhere_Transfer_DT_IsNull()
        m_DataQuery.AddCriteria("Transfer_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Transfer_DT_IsNotNull()
        m_DataQuery.AddCriteria("Transfer_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Creat_DT"
    ''' <summary>
    ''' Same as SetWhere_Transfer_DT_Equals on Creat_DT: blank or non-date text adds nothing, and
    ''' valid text becomes an exact DateTime equality with no TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If IsDate(value) = False Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)


    End Sub


    ''' <summary>
    ''' Always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)

        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>
    ''' Same branching as the Transfer_DT range: start and end give Between, start only gives
    ''' equality, and a bad start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If StartValue Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        If IsDate(StartValue) Then
            ' A Nothing or invalid EndValue makes IsDate False, so the call falls through to the
            ' single-date equality below.
            If IsDate(EndValue) Then
                Dim Dc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Dc.colname = "Creat_DT"
                Dc.value = CDate(StartValue)
                Dc.Endvalue = CDate(EndValue)
                Dc.op = DataqueryOps.Between
                Dc.TruncDate = TruncDateField
            Else
                Dim Dc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Dc.colname = "Creat_DT"
                Dc.value = CDate(StartValue)
                Dc.op = DataqueryOps._Equals
                Dc.TruncDate = TruncDateField
                Dc.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same as Range with no end date and truncation on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)

        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsDate(value) Then
            Dim Dc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Dc.colname = "Creat_DT"
            Dc.value = CDate(value)
            Dc.op = DataqueryOps._Equals
            Dc.TruncDate = True
            Dc.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' No guard is applied. The DateTime is passed as given.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' The value argument is a placeholder that IsNull does not use.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Creat_BY"
    ''' <summary>
    ''' Blank input is ignored, and other text is compared untrimmed and exactly, using the
    ''' four-argument overload.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, as every partial-match setter does.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' The only difference from SetWhere_Creat_BY_Equals is the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option codes and fall-through as SetWhere_Name_TX. An unknown code returns
    ''' with no criterion added.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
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

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Creat_BY"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' String.Empty only fills the unused value slot.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Mod_DT"
    ''' <summary>
    ''' IsDate is checked before CDate, so text that is not a date is skipped instead of throwing.
    ''' There is no TruncDate here, unlike SetWhere_Mod_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If IsDate(value) = False Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)


    End Sub


    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)

        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>
    ''' Uses the same start/end rules as the other date ranges. Only StartValue is checked for
    ''' Nothing and blank, because IsDate already returns False for a missing EndValue.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If StartValue Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        ' An invalid start date adds nothing, whatever EndValue holds.
        If IsDate(StartValue) Then
            If IsDate(EndValue) Then
                Dim Dc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Dc.colname = "Mod_DT"
                Dc.value = CDate(StartValue)
                Dc.Endvalue = CDate(EndValue)
                Dc.op = DataqueryOps.Between
                Dc.TruncDate = TruncDateField
            Else
                Dim Dc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Dc.colname = "Mod_DT"
                Dc.value = CDate(StartValue)
                Dc.op = DataqueryOps._Equals
                Dc.TruncDate = TruncDateField
                Dc.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the same criterion that Range builds when the end value is missing and truncation is
    ''' on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)

        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsDate(value) Then
            Dim Dc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Dc.colname = "Mod_DT"
            Dc.value = CDate(value)
            Dc.op = DataqueryOps._Equals
            Dc.TruncDate = True
            Dc.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' The DateTime is passed straight to AddCriteria with no validation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' The value argument is unused by IsNull.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Mod_BY"
    ''' <summary>
    ''' Nothing or whitespace-only input adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' "C", "E" or empty, "SW", "EW" and "ENC" select the comparisons. A Nothing option counts as
    ''' empty, and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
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

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Mod_BY"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' String.Empty is only a placeholder value.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Activ_YN"
    ''' <summary>
    ''' Any non-blank text is accepted; nothing limits the value to particular letters. Blank input
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Partial-match setters such as this one pass True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Same _Equals operator as SetWhere_Activ_YN_Equals, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on the same option codes as the other string columns, and an unrecognised code
    ''' leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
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

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Activ_YN"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' The value argument is a placeholder that IsNull does not use.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Status"
    ''' <summary>
    ''' Filters on a column named Status, separate from Ref_Transfer_Sts_CD. Blank input adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Status_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Status_Contains(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Status_StartsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Status_EndsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Status_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Status_EqualsNoCase(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' "C", "E", "SW", "EW" and "ENC" pick the comparison. A Nothing or empty option means Equals,
    ''' and other codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Status(value As String, QueryOption As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Status_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "Status"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' String.Empty only fills the unused value slot.
    ''' </summary>
    Public Sub SetWhere_Status_IsNull()
        m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Status_IsNotNull()
        m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SourceWarehouseName"
    ''' <summary>
    ''' Blank input adds nothing. Other text is compared exactly and untrimmed against the
    ''' SourceWarehouseName column.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseName_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, like the other partial-match setters.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseName_Contains(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_SourceWarehouseName_StartsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_SourceWarehouseName_EndsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Same operator as Equals. Only the True flag differs.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseName_EqualsNoCase(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX, with a Nothing option treated as empty and
    ''' so as Equals.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseName(value As String, QueryOption As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SourceWarehouseName", value, "String", DataqueryOps._Equals, True)

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseName_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "SourceWarehouseName"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' The placeholder value is not used by IsNull.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseName_IsNull()
        m_DataQuery.AddCriteria("SourceWarehouseName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_SourceWarehouseName_IsNotNull()
        m_DataQuery.AddCriteria("SourceWarehouseName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "DestinationWarehouseName"
    ''' <summary>
    ''' Blank input adds nothing. Other text becomes an exact, untrimmed equality on
    ''' DestinationWarehouseName.
    ''' </summary>
    Public Sub SetWhere_DestinationWarehouseName_Equals(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Partial match with the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_DestinationWarehouseName_Contains(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_DestinationWarehouseName_StartsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_DestinationWarehouseName_EndsWith(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_DestinationWarehouseName_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_DestinationWarehouseName_EqualsNoCase(value As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on "C", "E", "SW", "EW" and "ENC". A Nothing or empty option gives Equals, and an
    ''' unrecognised code returns without adding a criterion.
    ''' </summary>
    Public Sub SetWhere_DestinationWarehouseName(value As String, QueryOption As String)
        If value Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("DestinationWarehouseName", value, "String", DataqueryOps._Equals, True)

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and Nothing throws at Count. The caller's list is assigned to
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_DestinationWarehouseName_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim dc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dc.colname = "DestinationWarehouseName"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' String.Empty only fills the value slot. The type label stays "String".
    ''' </summary>
    Public Sub SetWhere_DestinationWarehouseName_IsNull()
        m_DataQuery.AddCriteria("DestinationWarehouseName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same placeholder value as IsNull. Only the operator differs.
    ''' </summary>
    Public Sub SetWhere_DestinationWarehouseName_IsNotNull()
        m_DataQuery.AddCriteria("DestinationWarehouseName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
