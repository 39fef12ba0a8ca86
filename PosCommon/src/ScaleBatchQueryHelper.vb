' Builds WHERE-clause criteria for scale batch queries, one column filter per public method.
' Simple filters call m_DataQuery.AddCriteria with a column name, a converted value, a data-type
' name and an operator. IN-list, range, date-truncated, sub-query and bracketed filters instead
' create a criterion object and set its properties one at a time. Most methods first drop Nothing,
' blank or unparseable input, so an empty input box adds no condition. Nothing here clears earlier
' criteria, so a caller builds a filter by calling several methods before the query runs.
Imports GalriVik

''' <summary>
''' Most text columns get Equals, Contains, StartsWith, EndsWith, EqualsNoCase, a dispatcher keyed
''' by an option code, IN_List, IsNull and IsNotNull. The numeric key columns get Equals and
''' GreaterThan instead of the pattern methods. The date columns add Range, DateTrunc, GreaterThan
''' and LessThan.
''' </summary>
Public Class ScaleBatchQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Calls only the base constructor. Neither m_DataQuery nor DataQuery, which the methods below
    ''' use, is declared in this class.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub


    ''' <summary>
    ''' Setting a Where clause for use when the user is given the option of listing
    ''' 'In-Use' or 'Not-In-Use' or 'All' scales.
    ''' </summary>
    ''' <param name="storeId">Key of the store record the scale is in 
    ''' </param>
    Public Sub SetWhere_Store_ID_Equals(ByVal storeId As String)
        'Select all records whose scale location is in the Scale_Location
        'table for the store

        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        ' The main criterion tests Scale_Location_ID against the rows the named sub-query returns,
        ' not against a literal value, so store membership is resolved through the Scale_Location
        ' table.
        criteria.colname = "Scale_Location_ID"
        criteria.op = DataqueryOps.InQuery

        'Set Named SubQuery
        criteria.NamedSubQuery = "Select Scale_Location_ID from Scale_Location "
        'Set Criteria in the Named SubQuery
        Dim subQueryCriteria As New GalriVik.DataQueryCriteria
        ' This test goes on the sub-query's own criteria list, so it narrows Scale_Location rows
        ' rather than rows of the main query.
        subQueryCriteria.colname = "Store_ID"
        subQueryCriteria.op = GalriVik.DataqueryOps._Equals
        ' storeId is assigned as given. Unlike the scalar filters below, a Nothing or blank store
        ' key is not screened out here, so the IN sub-query is built either way.
        subQueryCriteria.value = storeId
        ' The sub-query criterion comes from New, not DataQuery.NewQueryCriteria. The only link to
        ' the outer criterion is adding it to NameSubQueryCriteria.
        criteria.NameSubQueryCriteria.Add(subQueryCriteria)

    End Sub
    ''' <summary>
    ''' Takes no input and always builds the same two-criterion group. The parentheses keep the OR
    ''' from mixing with conditions the caller adds through other SetWhere methods.
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD_ErrorOrOpen()
        'Set Criteria in Main Query   
        '     ( Ref_Batch_Status_CD = 'OPEN'
        '   OR Ref_Batch_Status_CD = 'ERROR' )
        Dim criteriaOpen As DataQueryCriteria = DataQuery.NewQueryCriteria
        ' The opening parenthesis goes on the first criterion created and the closing one on the
        ' second, so the brackets enclose exactly these two tests.
        criteriaOpen.StartParen = True
        criteriaOpen.colname = "Ref_Batch_Status_CD"
        criteriaOpen.op = DataqueryOps._Equals
        criteriaOpen.value = "OPEN"
        ' The _Or condition on the OPEN criterion joins it to the ERROR test. The ERROR criterion
        ' sets no condition of its own.
        criteriaOpen.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

        Dim criteriaError As DataQueryCriteria = DataQuery.NewQueryCriteria
        criteriaError.colname = "Ref_Batch_Status_CD"
        criteriaError.op = DataqueryOps._Equals
        criteriaError.value = "ERROR"
        criteriaError.EndParen = True

    End Sub
    ''' <summary>
    ''' Integer counterpart of SetWhere_Scale_Batch_ID_IN_List. Instead of StaticInValues it renders
    ''' the ids as one comma-separated text, stores it in NamedSubQuery and sets an explicit _And
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_ID_IN_List2(ByVal scaleBatchIds As List(Of Integer))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        ' An empty list adds no criterion. A Nothing list is not checked and fails on Count.
        If scaleBatchIds.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Scale_Batch_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery

            ' Accumulator for the rendered list. It stays empty until the first id is appended,
            ' which is what lets the loop tell the first value from the rest.
            Dim strListValues As String = String.Empty
            'Loop thru each value in the List, appending to the query string
            For Each value As Integer In scaleBatchIds
                ' The separator is added only once the text is non-empty, so it falls between
                ' values and never leads. For ids 3, 7 and 12 the text grows "3", then "3, 7",
                ' then "3, 7, 12". Duplicates are kept, so {5, 5} gives "5, 5".
                If strListValues <> String.Empty Then
                    strListValues += ", "
                End If
                ' Integer.ToString never returns an empty string, so after the first pass the
                ' separator test is always true.
                strListValues += value.ToString
            Next
            'Set criteria's Values to the List
            criteria.NamedSubQuery = strListValues
            criteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        End If

    End Sub

    ''' <summary>
    ''' Nothing, blank, non-numeric and zero inputs add no criterion, so a cleared or zero-filled
    ''' key box means no Scale_Batch_ID filter. For example, "abc" fails IsNumeric, while "42"
    ''' reaches CDec and becomes an equality test against 42.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_ID_Equals(ByVal value As String)
        ' OrElse short-circuits, so Trim is only called on a non-Nothing value. Trim is used only
        ' to detect blank input, not to change what is passed on.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then Return
        ' The zero test converts with CDbl, so any spelling of zero, such as "0.0" or "00", is
        ' dropped as well.
        If CDbl(value) = 0 Then Return
        ' The value goes to AddCriteria already converted to Decimal, matching the "Decimal" type
        ' name passed with it.
        m_DataQuery.AddCriteria("Scale_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike the Equals form, zero is accepted here: "0" yields Scale_Batch_ID &gt; 0. The
    ''' original string is passed rather than a converted number, with "Decimal" as the declared
    ''' type.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Scale_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Assigns the caller's string list to StaticInValues without checking that its entries are
    ''' numeric. An empty list adds nothing, and a Nothing list fails on Count.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_ID_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Scale_Batch_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' A null test has no operand, so String.Empty only fills the value argument. "Decimal" still
    ''' names the column's type.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Scale_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same shape as the IsNull form with the opposite operator. Calling both on one query asks for
    ''' a column that is null and not null at once.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Screens its input the same way as SetWhere_Scale_Batch_ID_Equals. Blank, non-numeric and
    ''' zero location keys add no criterion, and "0.0" is caught by the CDbl test.
    ''' </summary>
    Public Sub SetWhere_Scale_Location_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Scale_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Zero passes here, so "0" yields Scale_Location_ID &gt; 0. The raw string is sent with the
    ''' "Decimal" type name, as in the Scale_Batch_ID form.
    ''' </summary>
    Public Sub SetWhere_Scale_Location_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Scale_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' String IN list for Scale_Location_ID. There is no integer variant, so callers with numeric
    ''' ids must convert them to strings first.
    ''' </summary>
    Public Sub SetWhere_Scale_Location_ID_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Scale_Location_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' String.Empty is a placeholder value; only the IsNull operator and the column matter.
    ''' </summary>
    Public Sub SetWhere_Scale_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Scale_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Passes the untrimmed value. Trim only decides whether the input counts as blank, so " abc "
    ''' is matched with its spaces still in place.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the last AddCriteria
    ''' argument, and the plain Equals form does not.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub


    ''' <summary>
    ''' Same call as Contains except for the StartsWith operator. A value that is only spaces is
    ''' treated as blank and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Same call as StartsWith except for the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only in the True passed as the last argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Maps an option code to one of five Name_TX forms: "C" Contains, "E" plain Equals, "SW"
    ''' StartsWith, "EW" EndsWith, and "ENC" Equals with the True flag. Any other code, such as "X",
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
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
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing. Entries are assigned as they are, without the blank screening
    ''' the scalar Name_TX methods apply.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' The "String" type name is passed only for consistency; the null test uses no value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Blank or unparseable text adds no criterion. The parsed Date is passed through AddCriteria,
    ''' which here sets no TruncDate flag, unlike the DateTrunc and Range forms.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Two-argument form that always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Picks one of three outcomes by which inputs parse as dates. If both parse, it adds a Between
    ''' on start and end. If only the start parses, it adds an _Equals on the start. If the start is
    ''' blank or unparseable, it adds nothing, even when the end is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim criteria As DataQueryCriteria
        ' Only the start is screened for Nothing. A Nothing or blank end just fails IsDate and
        ' falls through to the single-date branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        ' IsDate is tested before each CDate, so no conversion here can throw on bad text. For
        ' example, a start of "abc" with any end fails both tests and adds nothing.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            criteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_DT"
            criteria.value = CDate(StartValue)
            criteria.Endvalue = CDate(EndValue)
            criteria.op = DataqueryOps.Between
            ' The Between branch sets no DataType, while the single-date branch sets "DateTime".
            ' Both apply the caller's TruncDateField.
            criteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim criteria1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria1.colname = "Creat_DT"
            criteria1.value = CDate(StartValue)
            criteria1.op = DataqueryOps._Equals
            criteria1.TruncDate = TruncDateField
            criteria1.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Uses the same screening as SetWhere_Creat_DT_Equals. It builds the criterion directly so
    ''' that TruncDate can be forced to True, which the AddCriteria calls in this class never set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If

        Dim criteria1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        criteria1.colname = "Creat_DT"
        criteria1.value = CDate(value)
        criteria1.op = DataqueryOps._Equals
        criteria1.TruncDate = True
        criteria1.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Takes a Date, so there is no parsing or blank check. Date is a value type, so Nothing from a
    ''' caller arrives as Date.MinValue and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Has no screening, like GreaterThan. To bound both ends, call both methods, or use
    ''' SetWhere_Creat_DT_Range, which sets Between and a TruncDate flag instead.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The value slot carries String.Empty even though the declared type is "DateTime"; only the
    ''' null operator matters.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact creator match without the True flag. Use the NoCase or pattern forms for looser
    ''' matching.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Adds nothing for blank input. Otherwise it is the same Contains call as on Name_TX, applied
    ''' to Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Creat_BY_Equals apart from the True passed as the last argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. An empty or Nothing code takes the plain
    ''' Equals branch, and unknown codes add no criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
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
        End If
    End Sub

    ''' <summary>
    ''' Assigns the given names to StaticInValues. An empty list adds nothing, and a Nothing list
    ''' fails on Count.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Creat_BY"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_DT twin of SetWhere_Creat_DT_Equals. It skips blank or unparseable text and sets no
    ''' TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, the same default the Creat_DT and Scale_Batch_DT range
    ''' forms use.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' With a valid start and end it adds a Between. With a valid start and a blank or bad end it
    ''' adds an equality on the start. With a bad start it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim criteria As DataQueryCriteria
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        ' Both ends must parse for Between. An unparseable end silently turns the range into a
        ' single-date equality rather than an open-ended range.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            criteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_DT"
            criteria.value = CDate(StartValue)
            criteria.Endvalue = CDate(EndValue)
            criteria.op = DataqueryOps.Between
            criteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim criteria1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria1.colname = "Mod_DT"
            criteria1.value = CDate(StartValue)
            criteria1.op = DataqueryOps._Equals
            criteria1.TruncDate = TruncDateField
            criteria1.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Always truncates. Use the three-argument Range with a single date and False when no
    ''' truncation is wanted.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If

        Dim criteria1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        criteria1.colname = "Mod_DT"
        criteria1.value = CDate(value)
        criteria1.op = DataqueryOps._Equals
        criteria1.TruncDate = True
        criteria1.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' The Date parameter cannot be blank, so every call adds a Mod_DT &gt; value criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same as GreaterThan, but with the LessThan operator.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The untrimmed value is sent, so leading or trailing spaces are part of the comparison.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches on "C", "E", "SW", "EW" and "ENC". The empty code is caught by the "E" branch
    ''' first, and any other code leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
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
        End If
    End Sub

    ''' <summary>
    ''' String IN list on Mod_BY. The list is not filtered, so blank entries are passed along as
    ''' they are.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Mod_BY"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Activ_YN with the value as given. Blank input adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Offered for every text column alike. On Activ_YN it builds the same Contains call as the
    ''' other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option-code mapping as the other text dispatchers. Codes are compared exactly, so a
    ''' code not among the five listed adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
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
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Activ_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Log_TX. Whitespace-only input counts as blank and adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Log_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Pattern search on Log_TX with the True flag, as in every Contains method here.
    ''' </summary>
    Public Sub SetWhere_Log_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Log_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Log_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Log_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' An empty or Nothing code means plain Equals. "ENC" gives Equals with the True flag, and
    ''' unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Log_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Assigns the list to StaticInValues without trimming or de-duplicating its entries.
    ''' </summary>
    Public Sub SetWhere_Log_TX_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Log_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Log_TX_IsNull()
        m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Log_TX_IsNotNull()
        m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Single-status test without grouping. Calling it with "OPEN" adds one ungrouped condition,
    ''' unlike SetWhere_Ref_Batch_Status_CD_ErrorOrOpen.
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Ref_Batch_Status_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Ref_Batch_Status_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Batch_Status_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Batch_Status_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same mapping as the other dispatchers. For example, ("OPEN", "") gives a plain equality, and
    ''' ("OP", "SW") gives a StartsWith test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A list holding "OPEN" and "ERROR" gives one IN test over both codes, with no explicit
    ''' parentheses needed.
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Ref_Batch_Status_CD"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Ref_Batch_Status_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Batch_Status_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Skips blank or unparseable text; otherwise it compares Scale_Batch_DT with the parsed Date
    ''' through AddCriteria, without a TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Scale_Batch_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Scale_Batch_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three-way choice as the Creat_DT and Mod_DT ranges. It gives Between when both ends
    ''' parse, a start-date equality when only the start parses, and nothing otherwise.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim criteria As DataQueryCriteria
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        ' IsDate on the end is checked only when the start is non-blank, so a blank start makes
        ' the end irrelevant.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            criteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Scale_Batch_DT"
            criteria.value = CDate(StartValue)
            criteria.Endvalue = CDate(EndValue)
            criteria.op = DataqueryOps.Between
            criteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim criteria1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria1.colname = "Scale_Batch_DT"
            criteria1.value = CDate(StartValue)
            criteria1.op = DataqueryOps._Equals
            criteria1.TruncDate = TruncDateField
            criteria1.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate to True and sets DataType to "DateTime", matching the single-date branch of
    ''' the Range method.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If

        Dim criteria1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        criteria1.colname = "Scale_Batch_DT"
        criteria1.value = CDate(value)
        criteria1.op = DataqueryOps._Equals
        criteria1.TruncDate = True
        criteria1.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Adds a criterion on every call, since the Date argument has no empty case to screen.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Scale_Batch_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Scale_Batch_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Scale_Batch_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Scale_Batch_DT_IsNull()
        m_DataQuery.AddCriteria("Scale_Batch_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_Batch_DT_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Batch_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Price_Change_CD. Blank input adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Price_Change_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Price_Change_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Price_Change_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Price_Change_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Price_Change_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same code mapping as the other text dispatchers. The "E" branch catches the empty code
    ''' before "ENC" is tested.
    ''' </summary>
    Public Sub SetWhere_Price_Change_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Price_Change_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list fails on Count.
    ''' </summary>
    Public Sub SetWhere_Price_Change_CD_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Price_Change_CD"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Price_Change_CD_IsNull()
        m_DataQuery.AddCriteria("Price_Change_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Price_Change_CD_IsNotNull()
        m_DataQuery.AddCriteria("Price_Change_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Drops blank, non-numeric and zero values, so a zero Scale_ID never becomes a filter. "7"
    ''' becomes an equality test against Decimal 7.
    ''' </summary>
    Public Sub SetWhere_Scale_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Scale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Zero is allowed here and the string is passed unconverted, as in the other numeric
    ''' GreaterThan forms.
    ''' </summary>
    Public Sub SetWhere_Scale_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Scale_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Assigns string ids to StaticInValues without numeric checks. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Scale_ID_IN_List(ByVal values As List(Of String))
        'Set Criteria in Main Query
        Dim criteria As DataQueryCriteria

        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria

            criteria.colname = "Scale_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery

            'Set criteria's Values to the List
            criteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Uses String.Empty as the placeholder value with the "Decimal" type name, as the other
    ''' key-column null tests do.
    ''' </summary>
    Public Sub SetWhere_Scale_ID_IsNull()
        m_DataQuery.AddCriteria("Scale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Scale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
End Class
