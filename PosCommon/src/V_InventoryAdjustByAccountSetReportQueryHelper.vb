''' <summary>
''' Each SetWhere method adds at most one criterion to the inherited m_DataQuery. The methods that
''' take a value add nothing when the input is Nothing, blank or of the wrong form, so an empty
''' screen field leaves its column unfiltered.
''' </summary>
Public Class V_InventoryAdjustByAccountSetReportQueryHelper
    Inherits GalriVik.BaseQueryHelper


    ''' <summary>
    ''' Unlike the Equals methods, this one accepts zero, so "0" keeps only rows whose Amnt_Nr is
    ''' not 0.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_NotEqualTo(ByVal value As String)
        ' AndAlso stops at the first failed test. Trim is never called on Nothing, and text that
        ' is not numeric never reaches the conversion.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text is converted to Decimal before it is stored, so "12.50" is stored as 12.5D
            ' rather than as a string.
            m_DataQuery.AddCriteria("Amnt_Nr", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_ID
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A value that parses to zero is skipped, so "0" or "0.00" means no warehouse filter
            ' rather than warehouse 0. CDbl is used only for that test and CDec for the stored
            ' value.
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), GetType(Decimal).Name, GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_ID
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text is stored unconverted, tagged with the Decimal type name. Zero is allowed
            ' here, unlike in Equals, so "0" asks for IDs above 0.
            m_DataQuery.AddCriteria("Warehouse_ID", value, GetType(Decimal).Name, GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_ID
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        'precedingIFTemplate
        If values.Count > 0 Then
            ' values must not be Nothing, because Count is read before anything else is checked.
            ' An empty list adds no criterion, so it leaves the column unfiltered rather than
            ' matching no rows.
            Dim wherec As GalriVik.DataQueryCriteria
            wherec = DataQuery.NewQueryCriteria
            wherec.colname = "Warehouse_ID"
            wherec.op = GalriVik.DataqueryOps.InQuery
            ' Entries are kept as strings and are not checked for being numeric, unlike the
            ' single-value Warehouse_ID methods.
            wherec.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_ID
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, GetType(Decimal).Name, GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_ID
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, GetType(Decimal).Name, GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Whitespace-only text is skipped, but a non-blank value is stored untrimmed, so "
            ' North" and "North" give different filters.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True. Plain
            ' Equals is the only text test that leaves it out.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Warehouse_Name_TX_Equals only by the trailing True
            ' argument.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">"C" for contains, "E" for equals, "SW" for startswith, "EW" for endswith</param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Options are compared exactly as given. An option not handled below, such as "X",
            ' adds no criterion even though the value passed the blank check.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Both an empty option and Nothing land here, since Visual Basic treats Nothing as
                ' equal to String.Empty in a string comparison. The default is therefore equality
                ' without the trailing True.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" is not listed in the QueryOption remarks. It makes the same call as
                ' SetWhere_Warehouse_Name_TX_EqualsNoCase. An empty option is taken by the "E"
                ' branch before this test is reached.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_Name_TX
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        'precedingIFTemplate
        If values.Count > 0 Then
            ' values must not be Nothing, because Count is read first. An empty list adds nothing.
            Dim wherec As GalriVik.DataQueryCriteria
            wherec = DataQuery.NewQueryCriteria
            wherec.colname = "Warehouse_Name_TX"
            wherec.op = GalriVik.DataqueryOps.InQuery
            ' Names are stored as given, without trimming or blank checks on individual entries.
            wherec.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_Name_TX
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, GetType(String).Name, GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Warehouse_Name_TX
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, GetType(String).Name, GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Inventory_Adjust_DT
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Inventory_Adjust_DT_Equals(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The parsed Date keeps any time part of the text. This method does not set TruncDate,
            ' unlike SetWhere_Inventory_Adjust_DT_DateTrunc.
            m_DataQuery.AddCriteria("Inventory_Adjust_DT", CDate(value), GetType(Date).Name, GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Inventory_Adjust_DT
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True for TruncDateField. Call the three-argument
        ' form with False to compare the full stored value.
        SetWhere_Inventory_Adjust_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Set query criteria for field Inventory_Adjust_DT
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'precedingIFTemplate
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Only StartValue is checked for blank. An EndValue given with a blank StartValue adds
            ' nothing. A blank or unparsable EndValue drops to the single-date branch below
            ' instead of producing an open-ended range.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is filled in on the object that NewQueryCriteria returns, and
                ' AddCriteria is not called here. Start and end are not reordered, so a start
                ' later than the end is passed on as given.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Inventory_Adjust_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    ' TruncateDateField is applied the same way to both bounds.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' With no usable end date, the range narrows to a match on the start date alone,
                ' using the same TruncDate setting the caller asked for.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Inventory_Adjust_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' This branch sets DataType to the Date type name, which the IsBetween branch
                    ' above does not set.
                    .DataType = GetType(Date).Name
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Set query criteria for field Inventory_Adjust_DT
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Inventory_Adjust_DT_DateTrunc(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' This is the same test as the Equal branch of the range method, except that TruncDate
            ' is always True whatever the caller wants.
            With m_DataQuery.NewQueryCriteria
                .colname = "Inventory_Adjust_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = GetType(Date).Name
            End With
        End If

    End Sub

    ''' <summary>
    ''' Set query criteria for field Inventory_Adjust_DT
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Inventory_Adjust_DT_GreaterThan(ByVal value As Date)
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Inventory_Adjust_DT", value, GetType(Date).Name, GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Inventory_Adjust_DT
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Inventory_Adjust_DT_LessThan(ByVal value As Date)
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Inventory_Adjust_DT", value, GetType(Date).Name, GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Inventory_Adjust_DT
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Inventory_Adjust_DT_IsNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Inventory_Adjust_DT", String.Empty, GetType(Date).Name, GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Inventory_Adjust_DT
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Inventory_Adjust_DT_IsNotNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Inventory_Adjust_DT", String.Empty, GetType(Date).Name, GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Set_ID
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A value that parses to zero is skipped, so "0" leaves Account_Set_ID unfiltered
            ' instead of matching account set 0.
            m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), GetType(Decimal).Name, GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Set_ID
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw text is passed with the Decimal type name, and zero is accepted.
            m_DataQuery.AddCriteria("Account_Set_ID", value, GetType(Decimal).Name, GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Set_ID
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As List(Of String))
        'precedingIFTemplate
        If values.Count > 0 Then
            ' values must not be Nothing, because Count is read first. An empty list adds no
            ' criterion.
            Dim wherec As GalriVik.DataQueryCriteria
            wherec = DataQuery.NewQueryCriteria
            wherec.colname = "Account_Set_ID"
            wherec.op = GalriVik.DataqueryOps.InQuery
            ' IDs are stored as strings, with no numeric check on each entry.
            wherec.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Set_ID
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Set_ID_IsNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, GetType(Decimal).Name, GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Set_ID
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Set_ID_IsNotNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, GetType(Decimal).Name, GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Name_TX_Equals(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A non-blank value is stored untrimmed, so leading or trailing spaces become part of
            ' the match.
            m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Name_TX_Contains(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True here is the same argument that separates EqualsNoCase from Equals.
            m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Name_TX_StartsWith(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Name_TX_EndsWith(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Name_TX_EqualsNoCase(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Account_Name_TX_Equals only by the trailing True
            ' argument.
            m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">"C" for contains, "E" for equals, "SW" for startswith, "EW" for endswith</param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Name_TX(ByVal value As String, ByVal QueryOption As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' An option not handled below adds no criterion, even for a non-blank value.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Both an empty option and Nothing take this branch, because Nothing compares
                ' equal to String.Empty.
                m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" is not listed in the QueryOption remarks. It gives the same call as
                ' EqualsNoCase, and an empty option never reaches this branch.
                m_DataQuery.AddCriteria("Account_Name_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Name_TX
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Name_TX_IN_List(ByVal values As List(Of String))
        'precedingIFTemplate
        If values.Count > 0 Then
            ' values must not be Nothing, because Count is read first. An empty list leaves the
            ' column unfiltered.
            Dim wherec As GalriVik.DataQueryCriteria
            wherec = DataQuery.NewQueryCriteria
            wherec.colname = "Account_Name_TX"
            wherec.op = GalriVik.DataqueryOps.InQuery
            wherec.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Name_TX
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Name_TX_IsNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Account_Name_TX", String.Empty, GetType(String).Name, GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Account_Name_TX
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Account_Name_TX_IsNotNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Account_Name_TX", String.Empty, GetType(String).Name, GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Account_ID
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Account_ID_Equals(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero is skipped, as for the other ID fields, so "0" adds no filter on
            ' Accounting_Account_ID.
            m_DataQuery.AddCriteria("Accounting_Account_ID", CDec(value), GetType(Decimal).Name, GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Account_ID
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Account_ID_GreaterThan(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text is stored unconverted with the Decimal type name. Zero passes, so "0" asks
            ' for IDs above 0.
            m_DataQuery.AddCriteria("Accounting_Account_ID", value, GetType(Decimal).Name, GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Account_ID
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        'precedingIFTemplate
        If values.Count > 0 Then
            ' values must not be Nothing. An empty list adds nothing, and entries are not checked
            ' for being numeric.
            Dim wherec As GalriVik.DataQueryCriteria
            wherec = DataQuery.NewQueryCriteria
            wherec.colname = "Accounting_Account_ID"
            wherec.op = GalriVik.DataqueryOps.InQuery
            wherec.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Account_ID
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Account_ID_IsNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Accounting_Account_ID", String.Empty, GetType(Decimal).Name, GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Account_ID
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Account_ID_IsNotNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Accounting_Account_ID", String.Empty, GetType(Decimal).Name, GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Item_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Item_TX_Equals(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Text is stored as given once it is known not to be blank after trimming.
            m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Item_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Item_TX_Contains(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Item_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Item_TX_StartsWith(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Item_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Item_TX_EndsWith(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Item_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Item_TX_EqualsNoCase(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Accounting_Item_TX_Equals only by the trailing True
            ' argument.
            m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Item_TX
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">"C" for contains, "E" for equals, "SW" for startswith, "EW" for endswith</param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Item_TX(ByVal value As String, ByVal QueryOption As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unrecognised options fall through every branch and add no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty option or Nothing selects this equality without the trailing True.
                m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" selects the same call as EqualsNoCase. An empty option is already taken by
                ' the "E" branch.
                m_DataQuery.AddCriteria("Accounting_Item_TX", value, GetType(String).Name, GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Item_TX
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Item_TX_IN_List(ByVal values As List(Of String))
        'precedingIFTemplate
        If values.Count > 0 Then
            ' values must not be Nothing, because Count is read first. An empty list adds no
            ' criterion.
            Dim wherec As GalriVik.DataQueryCriteria
            wherec = DataQuery.NewQueryCriteria
            wherec.colname = "Accounting_Item_TX"
            wherec.op = GalriVik.DataqueryOps.InQuery
            wherec.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Item_TX
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Item_TX_IsNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Accounting_Item_TX", String.Empty, GetType(String).Name, GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Accounting_Item_TX
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Accounting_Item_TX_IsNotNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Accounting_Item_TX", String.Empty, GetType(String).Name, GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Ref_Accounting_Account_CD
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Ref_Accounting_Account_CD_Equals(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Although the field is a code, it is handled as text. There is no numeric check, and
            ' leading zeros in the value are kept.
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Ref_Accounting_Account_CD
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Ref_Accounting_Account_CD_Contains(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Ref_Accounting_Account_CD
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Ref_Accounting_Account_CD_StartsWith(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Ref_Accounting_Account_CD
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Ref_Accounting_Account_CD_EndsWith(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Ref_Accounting_Account_CD
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Ref_Accounting_Account_CD_EqualsNoCase(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Ref_Accounting_Account_CD_Equals only by the trailing
            ' True argument.
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Ref_Accounting_Account_CD
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">"C" for contains, "E" for equals, "SW" for startswith, "EW" for endswith</param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Ref_Accounting_Account_CD(ByVal value As String, ByVal QueryOption As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' An option not handled below adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty option or Nothing selects this equality without the trailing True.
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives the EqualsNoCase call. An empty option never gets here because the
                ' "E" branch is tested first.
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, GetType(String).Name, GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Ref_Accounting_Account_CD
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Ref_Accounting_Account_CD_IN_List(ByVal values As List(Of String))
        'precedingIFTemplate
        If values.Count > 0 Then
            ' values must not be Nothing. An empty list adds nothing, and codes are stored exactly
            ' as given.
            Dim wherec As GalriVik.DataQueryCriteria
            wherec = DataQuery.NewQueryCriteria
            wherec.colname = "Ref_Accounting_Account_CD"
            wherec.op = GalriVik.DataqueryOps.InQuery
            wherec.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Ref_Accounting_Account_CD
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Ref_Accounting_Account_CD_IsNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", String.Empty, GetType(String).Name, GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Ref_Accounting_Account_CD
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Ref_Accounting_Account_CD_IsNotNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", String.Empty, GetType(String).Name, GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Amnt_Nr
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Amnt_Nr_Equals(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A zero amount cannot be searched for with this method: "0" or "0.00" adds no
            ' criterion. SetWhere_Amnt_Nr_NotEqualTo does accept zero.
            m_DataQuery.AddCriteria("Amnt_Nr", CDec(value), GetType(Decimal).Name, GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Amnt_Nr
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Amnt_Nr_GreaterThan(ByVal value As String)
        'precedingIFTemplate
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw text is stored with the Decimal type name. Zero passes, so "0" asks for
            ' amounts above 0, and a negative value such as "-5" is also accepted.
            m_DataQuery.AddCriteria("Amnt_Nr", value, GetType(Decimal).Name, GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Amnt_Nr
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Amnt_Nr_IN_List(ByVal values As List(Of String))
        'precedingIFTemplate
        If values.Count > 0 Then
            ' values must not be Nothing, because Count is read first. An empty list leaves
            ' Amnt_Nr unfiltered.
            Dim wherec As GalriVik.DataQueryCriteria
            wherec = DataQuery.NewQueryCriteria
            wherec.colname = "Amnt_Nr"
            wherec.op = GalriVik.DataqueryOps.InQuery
            ' Amounts stay as strings, so "5" and "5.00" are separate entries and neither is
            ' checked for being numeric.
            wherec.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set query criteria for field Amnt_Nr
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Amnt_Nr_IsNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, GetType(Decimal).Name, GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set query criteria for field Amnt_Nr
    ''' </summary>
    ''' <remarks>Generated</remarks>
    Public Sub SetWhere_Amnt_Nr_IsNotNull()
        'precedingIFTemplate
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, GetType(Decimal).Name, GalriVik.DataqueryOps.IsNotNull)
    End Sub


End Class
