' Turns caller-supplied filter values into criteria on m_DataQuery, the query object inherited
' from BaseQueryHelper, one column at a time. Each column gets a family of SetWhere methods chosen
' by its type tag. Numeric columns tagged "Decimal" get equality, greater-than, in-list and null
' tests. The two date columns tagged "DateTime" add exact, range, day-truncated and one-sided
' comparisons, and text columns tagged "String" add contains, starts-with, ends-with, a flagged
' equality and a dispatcher that picks one of these from a short option code. Methods taking text
' first return early when the value (for ranges, the start value) is Nothing or only whitespace,
' so an unset search field adds no filter. Most methods call AddCriteria on m_DataQuery; the
' range, truncated-date and in-list methods instead fill a DataQueryCriteria obtained from
' NewQueryCriteria field by field.
Imports GalriVik

Public Class ScaleBatchDetailQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Numeric equality filter on Scale_Batch_Dtl_ID. The OrElse guard keeps value.Trim from
    ''' running on Nothing, and a whitespace-only string such as "   " counts as empty, so both
    ''' cases return without touching the query.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_Dtl_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Only text that IsNumeric accepts and that is not zero becomes a criterion, converted
        ' with CDec: "125" adds 125 as a Decimal, while "0", "0.00" or "12a" add nothing, so a
        ' zero ID cannot be requested through this method.
        If IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Scale_Batch_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Greater-than filter with no zero exclusion, so "0" produces a greater-than-zero criterion
    ''' where the Equals method above would have added nothing.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_Dtl_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' The string is handed over unconverted, with the Decimal type tag naming how it is to be
        ' read; " 7 " passes both the blank check and IsNumeric and goes in with its spaces.
        If IsNumeric(value) = True Then m_DataQuery.AddCriteria("Scale_Batch_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion from a list of text values. Count is read before anything else,
    ''' so the list must not be Nothing; an empty list returns with nothing set.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_Dtl_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' qc comes from DataQuery.NewQueryCriteria instead of an AddCriteria call, and its
            ' column, operator and value list are assigned one by one; no type tag is set, so the
            ' list entries remain strings.
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Scale_Batch_Dtl_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Scale_Batch_Dtl_ID_IsNull()
        ' The IsNull operator compares against no operand, so String.Empty fills the value
        ' argument; the Decimal tag keeps the criterion's type in line with the column's other
        ' filters.
        m_DataQuery.AddCriteria("Scale_Batch_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirror of the IsNull method, with the IsNotNull operator and the same empty value argument.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Batch_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Same rules as the detail-ID equality filter, applied to Scale_Batch_ID: Nothing, blank,
    ''' non-numeric and zero input all add no criterion.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Trace: "3001" passes IsNumeric, CDbl gives 3001 which is not 0, and CDec(3001) is added
        ' with the _Equals operator.
        If IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Scale_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Scale_Batch_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Zero and negative numbers are accepted here; "-1" adds a criterion meaning greater than
        ' -1.
        If IsNumeric(value) = True Then m_DataQuery.AddCriteria("Scale_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Each string in the list is passed through as given, with no IsNumeric check, so a
    ''' non-numeric entry reaches the criterion unchanged.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Scale_Batch_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Scale_Batch_ID; it takes no input, so the criterion is added on every call.
    ''' </summary>
    Public Sub SetWhere_Scale_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Scale_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Item_ID behind the same numeric and non-zero gate; CDbl only decides, and the
    ''' stored value is the CDec result, so "10.50" is added as the Decimal 10.50.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Passes the original text instead of a converted number, unlike the Equals method above,
        ' which calls CDec first.
        If IsNumeric(value) = True Then m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' In-list filter on Item_ID; an empty list sets nothing, and a Nothing list fails at the Count
    ''' read.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact equality on Creat_DT: the text must pass IsDate, and CDate converts it under the
    ''' current culture's date rules, so one string can parse differently on machines with other
    ''' regional settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' This path goes through AddCriteria and sets no TruncDate flag;
        ' SetWhere_Creat_DT_DateTrunc is the variant that sets it.
        If IsDate(value) = True Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Two-argument overload that delegates with TruncDateField set to True, so callers who omit
    ''' the flag get TruncDate = True on the resulting criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Chooses between a Between criterion and a single-date equality depending on which ends parse
    ''' as dates. Only the start value is checked for blank input; EndValue may be Nothing or blank
    ''' and then simply fails IsDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        ' When both strings parse, a Between criterion spans CDate(StartValue) to CDate(EndValue);
        ' the code does not reorder them, so an end earlier than the start is passed through in
        ' that order.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            'start and end value are dates
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = DataqueryOps.Between
            ' TruncDateField is copied onto the criterion in both branches, so the two-argument
            ' overload's default of True reaches the Between case as well.
            qc.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            'start value is date
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            ' When the end is missing or unparsable the range collapses to equality on the start
            ' date alone; a start that fails IsDate adds nothing even if the end is a valid date.
            qc.colname = "Creat_DT"
            qc.value = CDate(StartValue)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced to True; it fills the same fields as the
    ''' single-date branch of SetWhere_Creat_DT_Range called with TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If


        If IsDate(value) = True Then
            'start value is date
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes an already typed DateTime, so there is no blank or parse check; a default DateTime
    ''' (DateTime.MinValue) is passed straight through as the bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Pairing this with SetWhere_Creat_DT_GreaterThan adds two separate one-sided criteria, in
    ''' contrast to the single Between criterion the Range methods build.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Creat_DT; String.Empty fills the value argument that IsNull does not compare,
    ''' tagged DateTime.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Plain equality on Creat_BY. Blank input is rejected after trimming, but the untrimmed value
    ''' is what gets stored, so " abc" is compared with its leading space.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains filter; the trailing True argument is the same flag that separates
    ''' SetWhere_Creat_BY_EqualsNoCase from SetWhere_Creat_BY_Equals, and the contains, starts-with
    ''' and ends-with filters all pass it.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' The value is passed bare to AddCriteria; no wildcard characters are added in this method,
    ''' and the StartsWith operator alone carries the intent.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality that differs from SetWhere_Creat_BY_Equals only by the extra True argument, the
    ''' same call the dispatcher below makes for the code "ENC".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: "C" contains, "E" or empty equals, "SW" starts with, "EW"
    ''' ends with, "ENC" equals with the extra flag. Each match adds exactly one criterion and
    ''' returns; comparisons are exact, so "c", "sw " or any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        ' VB's = operator treats a Nothing string as equal to String.Empty, so QueryOption =
        ' Nothing also takes this branch; an empty or Nothing code therefore always ends here and
        ' returns before the later ENC test.
        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        ' Reached with QueryOption "ENC", since the empty case returned above; anything else, such
        ' as "X", falls out of the method with no criterion added.
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list filter on Creat_BY; the list must not be Nothing, and an empty list returns without
    ''' building a criteria object.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String-tagged null test on Creat_BY; no input is needed, so the criterion is added on every
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact equality on Mod_DT, parsed with IsDate and CDate; text such as "n/a" fails IsDate and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsDate(value) = True Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Delegates to the three-argument Mod_DT range with TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Range filter on Mod_DT with the same three outcomes as the Creat_DT version: both ends dates
    ''' gives Between, only the start a date gives equality on the start, and an unparsable start
    ''' gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        ' If this test fails, IsDate runs again on StartValue in the ElseIf below, because the
        ' AndAlso may have failed on either side.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            'start and end value are dates
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = DataqueryOps.Between
            qc.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            'start value is date
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            ' Single-date fallback; it keeps the caller's TruncDateField, so through the
            ' two-argument overload this criterion carries TruncDate = True.
            qc.colname = "Mod_DT"
            qc.value = CDate(StartValue)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Sets TruncDate = True for any parseable input, independent of the range overloads and their
    ''' TruncDateField argument.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If


        If IsDate(value) = True Then
            'start value is date
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Mod_DT taking a DateTime; no validation runs, because the parameter is a
    ''' value type and cannot be Nothing or unparsable.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than counterpart; calling it with SetWhere_Mod_DT_GreaterThan gives two separate bounds
    ''' on Mod_DT instead of one Between criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Mod_BY without the trailing flag; whitespace-only input is ignored, while
    ''' non-blank input keeps any surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains filter on Mod_BY, passing the same extra True flag as the other pattern filters.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_Creat_BY; for example ("adm", "SW") adds a StartsWith
    ''' criterion and returns, while ("adm", "EQ") matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        ' Both "E" and an empty or Nothing option land here, and Exit Sub keeps the ENC test at
        ' the end from adding a second equality criterion.
        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Mod_BY; entries are assigned as given, with no trimming, blank removal or
    ''' de-duplication.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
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
    ''' Equality on Activ_YN; a value such as "Y" is compared as text, and nothing here restricts
    ''' input to Y or N, so "Yes" is passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on a flag column follows the same text rules as any other String column, including
    ''' the extra True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-code dispatcher for Activ_YN; the first matching code wins and returns, so at most
    ''' one criterion is added per call.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Lets a caller ask for several flag values in one criterion, for example a list holding "Y"
    ''' and "N".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Activ_YN, added unconditionally with an empty value argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Log_TX; a long log text must match the stored value in full, so the pattern
    ''' filters below are the ones that search within it.
    ''' </summary>
    Public Sub SetWhere_Log_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Log_TX with the extra flag; the value is not trimmed, so "err " searches for the
    ''' trailing space too.
    ''' </summary>
    Public Sub SetWhere_Log_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Log_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Log_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Log_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Trace for ("err", "C"): value is non-blank, QueryOption matches "C", a Contains criterion
    ''' with the flag is added, and Exit Sub skips the remaining tests.
    ''' </summary>
    Public Sub SetWhere_Log_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Log_TX; Count is read first, so Nothing is not accepted, and zero entries mean no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Log_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Log_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Log_TX with String.Empty in the unused value argument.
    ''' </summary>
    Public Sub SetWhere_Log_TX_IsNull()
        m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Log_TX_IsNotNull()
        m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Ref_Batch_Status_CD without the extra flag; blank codes are ignored.
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains filter on the status code, passing the same extra flag as EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ref_Batch_Status_CD_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Ref_Batch_Status_CD_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ref_Batch_Status_CD_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-code dispatcher for Ref_Batch_Status_CD; an unknown or wrongly cased code such as "e"
    ''' adds no criterion at all instead of falling back to equality.
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        ' Empty and Nothing options both compare equal to String.Empty under VB's = operator and
        ' take this branch.
        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Lets a caller filter on several status codes at once; the list's entries go straight into
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Ref_Batch_Status_CD"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on the status code column, added on every call.
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Batch_Status_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on PLU_TX as text, so a value with leading zeros keeps them and is not treated as a
    ''' number.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_PLU_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on PLU_TX with the extra flag; the bare prefix is passed, for example "20" for
    ''' codes beginning with those digits.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_PLU_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_PLU_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-code dispatcher for PLU_TX; each branch ends in Exit Sub, so branch order only
    ''' matters for the empty code, which the "E" test catches first.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on PLU_TX; an empty list returns at once, and Nothing fails at the Count read.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "PLU_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull on PLU_TX, tagged String, with an empty value argument.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Unit_Of_Measure_TX without the flag; " " alone is rejected by the trim check.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Unit_Of_Measure_TX, passing the extra flag like the other pattern filters.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Unit_Of_Measure_TX; "E" and "ENC" both produce _Equals and differ only in
    ''' whether the extra True argument is passed.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Unit_Of_Measure_TX; the caller's list is assigned as StaticInValues without any
    ''' per-entry checks.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Unit_Of_Measure_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Item_Action_TX; the text is stored untrimmed once it passes the non-blank check.
    ''' </summary>
    Public Sub SetWhere_Item_Action_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Item_Action_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Item_Action_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Item_Action_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Item_Action_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Item_Action_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Item_Action_TX; a Nothing value returns before QueryOption is read, so the
    ''' option may be anything in that case.
    ''' </summary>
    Public Sub SetWhere_Item_Action_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Item_Action_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Item_Action_TX; zero entries add nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Action_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Item_Action_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Item_Action_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Action_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Action_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_Action_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Action_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Price_NR: "12.99" is added as the Decimal 12.99, while "0" is dropped by the
    ''' non-zero test, so a zero price cannot be searched for here.
    ''' </summary>
    Public Sub SetWhere_Price_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' CDbl is used only for the zero test and CDec for the stored value, so the comparison
        ' keeps Decimal precision for values such as "0.10".
        If IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Greater-than on Price_NR; "0" is accepted and yields a greater-than-zero criterion.
    ''' </summary>
    Public Sub SetWhere_Price_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) = True Then m_DataQuery.AddCriteria("Price_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' In-list on Price_NR; the entries stay strings and are not passed through IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Price_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Price_NR with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Department_Number_TX, which is tagged String even though it holds numbers, so
    ''' "012" and "12" are different values here.
    ''' </summary>
    Public Sub SetWhere_Department_Number_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on the department number text, passing the extra flag.
    ''' </summary>
    Public Sub SetWhere_Department_Number_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Department_Number_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Department_Number_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Department_Number_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Department_Number_TX; the same five codes apply, and an empty code gives
    ''' plain equality.
    ''' </summary>
    Public Sub SetWhere_Department_Number_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Department_Number_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Department_Number_TX; entries are compared as given, with no padding or trimming.
    ''' </summary>
    Public Sub SetWhere_Department_Number_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Department_Number_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Department_Number_TX_IsNull()
        m_DataQuery.AddCriteria("Department_Number_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Department_Number_TX_IsNotNull()
        m_DataQuery.AddCriteria("Department_Number_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Wrapped_Tare_NR; a zero tare is skipped by the non-zero test, so "0" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Trace: "0.05" passes IsNumeric, CDbl gives 0.05 which is not 0, and CDec(0.05) is added
        ' with _Equals.
        If IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Wrapped_Tare_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Wrapped_Tare_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Greater-than on Wrapped_Tare_NR passes the text unconverted with the Decimal tag.
        If IsNumeric(value) = True Then m_DataQuery.AddCriteria("Wrapped_Tare_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' In-list on Wrapped_Tare_NR; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Wrapped_Tare_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Wrapped_Tare_NR; it is the only method here that can select rows without a tare
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_NR_IsNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Wrapped_Tare_NR_IsNotNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Unwrapped_Tare_NR with the same blank, numeric and non-zero gates as the wrapped
    ''' tare.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' "abc" fails IsNumeric and the AndAlso stops before CDbl, so the conversion cannot throw
        ' here.
        If IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Unwrapped_Tare_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Unwrapped_Tare_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Accepts zero and negatives; "-0.5" adds a greater-than criterion on the text "-0.5".
        If IsNumeric(value) = True Then m_DataQuery.AddCriteria("Unwrapped_Tare_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' In-list on Unwrapped_Tare_NR; an empty list sets nothing.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Unwrapped_Tare_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Unwrapped_Tare_NR_IsNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unwrapped_Tare_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Shelf_Life_TX, which is tagged String, so "7" and "07" are distinct values.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Shelf_Life_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Shelf_Life_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Shelf_Life_TX; codes are case-sensitive strings, so "SW" works and "sw" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Shelf_Life_TX; zero entries leave the method without building a criteria object.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Shelf_Life_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Shelf_Life_TX with an empty value argument.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Product_Life_TX without the flag; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Product_Life_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Product_Life_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Product_Life_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Product_Life_TX; the option is read only after value passes the blank check.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Product_Life_TX; entries are assigned as given.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Product_Life_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Label_Format_TX, stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Label_Format_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Label_Format_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Label_Format_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Label_Format_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Label_Format_TX; at most one criterion is added, and an unrecognised code
    ''' adds none.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Label_Format_TX; Count is read first, so a Nothing list is not accepted.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Label_Format_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Label_Format_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Label_Format_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on UPC_TX as text, so leading zeros in a code are kept and matter for the match.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_UPC_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on UPC_TX with the extra flag; a digit prefix is passed as text, not as a number.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_UPC_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_UPC_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for UPC_TX; for ("00", "SW") a StartsWith criterion is added and the method
    ''' returns.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on UPC_TX; codes are taken exactly as given, with no trimming or validation.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "UPC_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Serving_Size_TX; the column is text, so sizes are matched as written, units
    ''' included.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Serving_Size_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Serving_Size_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Serving_Size_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Serving_Size_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Serving_Size_TX; "E" and an empty code give equality without the flag, "ENC"
    ''' gives it with the flag.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Serving_Size_TX; an empty list sets nothing.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Serving_Size_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Serving_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Serving_Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Serving_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serving_Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Servings_Per_Container_TX as text; numeric-looking input is not converted.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Servings_Per_Container_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Servings_Per_Container_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Servings_Per_Container_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Servings_Per_Container_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Servings_Per_Container_TX; a blank value ends the call before any code is
    ''' examined.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Servings_Per_Container_TX; a Nothing list fails at the Count read.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Servings_Per_Container_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Servings_Per_Container_TX_IsNull()
        m_DataQuery.AddCriteria("Servings_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Servings_Per_Container_TX_IsNotNull()
        m_DataQuery.AddCriteria("Servings_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Ingredient_ID_TX, which is tagged String, unlike the Decimal ID columns at the
    ''' top of this class.
    ''' </summary>
    Public Sub SetWhere_Ingredient_ID_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Ingredient_ID_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Ingredient_ID_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ingredient_ID_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Ingredient_ID_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ingredient_ID_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Ingredient_ID_TX using the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Ingredient_ID_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Ingredient_ID_TX; entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Ingredient_ID_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Ingredient_ID_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ingredient_ID_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredient_ID_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ingredient_ID_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ingredient_ID_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Ingredients_TX requires the whole text to match; the pattern filters below
    ''' search within it.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Ingredients_TX with the extra flag, the usual way to look for one ingredient in
    ''' the list.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ingredients_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Ingredients_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Ingredients_TX; "C" is tested first and returns, so it never falls through to
    ''' equality.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Ingredients_TX; entries must equal whole stored values to be useful, since the
    ''' operator is InQuery and not Contains.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Ingredients_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Label_Format2_TX without the flag.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Label_Format2_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Label_Format2_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Label_Format2_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Label_Format2_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Label_Format2_TX; an unknown code returns with no criterion.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Label_Format2_TX; an empty list sets nothing.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Label_Format2_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Label_Format2_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Label_Format2_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Item_Name_TX; the untrimmed value is stored, so a trailing space must also be
    ''' present in the data.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Item_Name_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Item_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Item_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Item_Name_TX; ("bread", "C") adds a Contains criterion, while ("bread", "")
    ''' adds an equality criterion without the flag.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Item_Name_TX; names go into StaticInValues as given.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Item_Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Scale_Unit_Of_Measure_TX without the flag.
    ''' </summary>
    Public Sub SetWhere_Scale_Unit_Of_Measure_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Scale_Unit_Of_Measure_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Scale_Unit_Of_Measure_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Scale_Unit_Of_Measure_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Scale_Unit_Of_Measure_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Scale_Unit_Of_Measure_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Scale_Unit_Of_Measure_TX using the shared option codes.
    ''' </summary>
    Public Sub SetWhere_Scale_Unit_Of_Measure_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Scale_Unit_Of_Measure_TX; Count must be readable, so the list cannot be Nothing.
    ''' </summary>
    Public Sub SetWhere_Scale_Unit_Of_Measure_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Scale_Unit_Of_Measure_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Scale_Unit_Of_Measure_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_Unit_Of_Measure_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Regular_Price_NR; non-numeric and zero inputs add nothing.
    ''' </summary>
    Public Sub SetWhere_Regular_Price_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' "5" is added as the Decimal 5, while " 0 " passes the blank check but is dropped by the
        ' non-zero test.
        If IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Regular_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Greater-than on Regular_Price_NR; zero is allowed and the text goes in unconverted.
    ''' </summary>
    Public Sub SetWhere_Regular_Price_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) = True Then m_DataQuery.AddCriteria("Regular_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' In-list on Regular_Price_NR; string entries such as "1.99" are not converted to Decimal
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Regular_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Regular_Price_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Regular_Price_NR with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Regular_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Regular_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Regular_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Regular_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Price_Type_TX without the flag.
    ''' </summary>
    Public Sub SetWhere_Price_Type_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Price_Type_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Price_Type_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Price_Type_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Price_Type_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Price_Type_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Price_Type_TX; a code with a trailing space such as "C " matches nothing.
    ''' </summary>
    Public Sub SetWhere_Price_Type_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Price_Type_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Price_Type_TX; empty lists are ignored.
    ''' </summary>
    Public Sub SetWhere_Price_Type_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Price_Type_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Price_Type_TX_IsNull()
        m_DataQuery.AddCriteria("Price_Type_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Price_Type_TX_IsNotNull()
        m_DataQuery.AddCriteria("Price_Type_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Item_Size_TX; the size is compared as text.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Item_Size_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Item_Size_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Item_Size_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Item_Size_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Item_Size_TX; only one branch runs per call.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Item_Size_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Item_Size_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Product_Group_TX without the flag.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Product_Group_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Product_Group_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Product_Group_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Product_Group_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Product_Group_TX using the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Product_Group_TX; the list's values are not trimmed or de-duplicated.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Product_Group_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Product_Group_TX_IsNotNull()
        m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Force_Tare_YN; the flag column is plain text, so any non-blank string is
    ''' accepted, not only Y or N.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Force_Tare_YN with the extra flag, working the same as on the longer text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Force_Tare_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Force_Tare_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Force_Tare_YN; for a flag column, "E" or "ENC" are the codes that select one
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Force_Tare_YN; a list of "Y" and "N" builds one InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Force_Tare_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Force_Tare_YN; unset flags are reached through this method, since blank input
    ''' to the Equals method is ignored.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Force_Tare_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Nutrifact_ID_TX, tagged String.
    ''' </summary>
    Public Sub SetWhere_Nutrifact_ID_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Nutrifact_ID_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Nutrifact_ID_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Nutrifact_ID_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Nutrifact_ID_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Nutrifact_ID_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Nutrifact_ID_TX; an empty or Nothing code gives equality without the flag.
    ''' </summary>
    Public Sub SetWhere_Nutrifact_ID_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Nutrifact_ID_TX; entries are assigned as given.
    ''' </summary>
    Public Sub SetWhere_Nutrifact_ID_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Nutrifact_ID_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Nutrifact_ID_TX_IsNull()
        m_DataQuery.AddCriteria("Nutrifact_ID_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Nutrifact_ID_TX_IsNotNull()
        m_DataQuery.AddCriteria("Nutrifact_ID_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Desc_Font_Size_NR; "10" is added as the Decimal 10, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' The AndAlso stops before CDbl for non-numeric input, so "big" neither throws nor adds a
        ' criterion.
        If IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Desc_Font_Size_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Greater-than on Desc_Font_Size_NR; the text goes in unconverted with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) = True Then m_DataQuery.AddCriteria("Desc_Font_Size_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' In-list on Desc_Font_Size_NR; entries stay as strings.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Desc_Font_Size_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Desc_Font_Size_NR_IsNull()
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Desc_Font_Size_NR_IsNotNull()
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Ingredient_Font_Size_NR behind the numeric and non-zero gates.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Trace: "8" gives CDbl 8, not zero, so CDec(8) is added with _Equals.
        If IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Ingredient_Font_Size_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Zero is accepted here, so "0" gives a greater-than-zero criterion.
        If IsNumeric(value) = True Then m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' In-list on Ingredient_Font_Size_NR; empty lists are ignored.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Ingredient_Font_Size_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ingredient_Font_Size_NR with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_IsNull()
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ingredient_Font_Size_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Force_Shelf_Life_YN as text, without the flag.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Force_Shelf_Life_YN with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Force_Shelf_Life_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Force_Shelf_Life_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Force_Shelf_Life_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Force_Shelf_Life_YN; blank values return before the code is read.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Force_Shelf_Life_YN.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Force_Shelf_Life_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Force_Shelf_Life_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Force_Shelf_Life_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Force_Product_Life_YN as text, without the flag.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Force_Product_Life_YN with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Force_Product_Life_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Force_Product_Life_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Force_Product_Life_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Force_Product_Life_YN using the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Force_Product_Life_YN; Count is read first, so Nothing is not accepted.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Force_Product_Life_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Force_Product_Life_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Force_Product_Life_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Store_Item_Name_TX; this column is separate from Item_Name_TX, and each has its
    ''' own filter methods.
    ''' </summary>
    Public Sub SetWhere_Store_Item_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Store_Item_Name_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Store_Item_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Store_Item_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Store_Item_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Store_Item_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Store_Item_Name_TX; the first matching code adds one criterion and returns.
    ''' </summary>
    Public Sub SetWhere_Store_Item_Name_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Store_Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Item_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Store_Item_Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Store_Ingredients_TX; this column has its own filter methods, separate from
    ''' Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Store_Ingredients_TX with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Store_Ingredients_TX; an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Store_Ingredients_TX; an empty list sets nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Store_Ingredients_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Successfully_Transmitted_YN as text, for example "N" to select rows flagged that
    ''' way.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains on Successfully_Transmitted_YN with the extra flag.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Successfully_Transmitted_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Successfully_Transmitted_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Successfully_Transmitted_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Successfully_Transmitted_YN; ("Y", "E") and ("Y", "") both add an equality
    ''' criterion without the flag.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            'Contains 
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If

        If QueryOption = "E" Or QueryOption = String.Empty Then
            'EqualTo 
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If

        If QueryOption = "SW" Then
            'Begins With 
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If

        If QueryOption = "EW" Then
            'Ends With 
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If

        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            'Equals and no case 
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' In-list on Successfully_Transmitted_YN; Nothing fails at the Count read and an empty list
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Successfully_Transmitted_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Successfully_Transmitted_YN reaches rows where the flag was never set, which blank
    ''' input to the Equals method cannot select.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_IsNull()
        m_DataQuery.AddCriteria("Successfully_Transmitted_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull counterpart, with the same empty value argument and String tag.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_IsNotNull()
        m_DataQuery.AddCriteria("Successfully_Transmitted_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
