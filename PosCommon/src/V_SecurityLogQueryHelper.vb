''' <summary>
''' Turns caller input into filter criteria on the query object inherited from
''' GalriVik.BaseQueryHelper, with one family of methods per column. Scalar filters check their
''' text, convert it to Decimal or Date where the column needs it, and call m_DataQuery.AddCriteria
''' with the column name, a type name and an operator. Range, date-truncation and IN-list filters
''' instead take a DataQueryCriteria from NewQueryCriteria and set its fields directly. Each call
''' handles at most one criterion and calls simply accumulate, so the caller sets every wanted
''' filter on the same instance. Blank, non-numeric or non-date input is dropped silently rather
''' than reported.
''' </summary>
Public Class V_SecurityLogQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' No member here creates or assigns m_DataQuery, so every SetWhere method depends on the base
    ''' constructor, or other base code, having already set it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Adds an exact match on Security_Log_ID only for non-blank numeric text other than zero. For
    ''' example, "42" becomes the Decimal 42, while "0", "   " and "abc" add nothing.
    ''' </summary>
    Public Sub SetWhere_Security_Log_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The comparison value <> 0 sets a String against a number, so VB converts the text to
            ' a number first; "0" and "0.00" both count as zero. IsNumeric is tested first and
            ' AndAlso short-circuits, so text such as "abc" never reaches that conversion.
            If IsNumeric(value) AndAlso value <> 0 Then
                ' CDec makes the stored value a Decimal, which matches the "Decimal" type name
                ' passed alongside it.
                m_DataQuery.AddCriteria("Security_Log_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals filter, zero is allowed here, so "0" yields Security_Log_ID &gt; 0. The
    ''' text is passed on unconverted, with only the "Decimal" type name to describe it.
    ''' </summary>
    Public Sub SetWhere_Security_Log_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Security_Log_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list must not be Nothing, because Count is read without a check and would raise a
    ''' NullReferenceException. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Security_Log_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from the DataQuery property rather than the m_DataQuery field.
            ' No AddCriteria call follows; the object returned by NewQueryCriteria is configured
            ' in place.
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Security_Log_ID"
            QC.op = GalriVik.DataqueryOps.InQuery
            ' The strings are handed over as they are: not trimmed, not checked with IsNumeric and
            ' not converted to Decimal, even though the other Security_Log_ID filters treat the
            ' column as numeric.
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' IsNull and IsNotNull take no input, so String.Empty fills the value slot of AddCriteria
    ''' while the operator carries the meaning.
    ''' </summary>
    Public Sub SetWhere_Security_Log_ID_IsNull()
        m_DataQuery.AddCriteria("Security_Log_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This is the complement of the IsNull filter; calling both on one instance adds two criteria
    ''' that cannot both hold for a row.
    ''' </summary>
    Public Sub SetWhere_Security_Log_ID_IsNotNull()
        m_DataQuery.AddCriteria("Security_Log_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rule as the Security_Log_ID exact match, applied to Store_ID. A negative store number
    ''' such as "-3" is numeric and non-zero, so it passes and is stored as -3D.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero is treated as "no filter" rather than as a store number, so a caller cannot ask
            ' for Store_ID = 0 through this method.
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the IsNumeric check guards this path. For example, "-1" adds Store_ID &gt; "-1" with
    ''' type "Decimal", and "1e3" is also accepted if IsNumeric parses it.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion for Store_ID from raw strings. The caller is responsible for the
    ''' values being valid numbers, because nothing here checks them.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Store_ID"
            QC.op = GalriVik.DataqueryOps.InQuery
            ' The same List(Of String) instance passed by the caller is assigned to
            ' StaticInValues.
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Matches rows whose Store_ID has no value at all, as opposed to the Equals filter, which
    ''' ignores zero and blank input.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The "Decimal" type name is passed even though the value slot holds String.Empty; for a null
    ''' test, only the column name and operator describe the condition.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on User_ID under the same skip rules as the other ID columns: Nothing,
    ''' whitespace, non-numeric text and any text equal to zero produce no criterion.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The nested If keeps the numeric test apart from the blank test. value.Trim in the
            ' outer test already shields IsNumeric from Nothing, because a Nothing value fails the
            ' first AndAlso operand.
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric text including zero and negatives, so "0" adds User_ID &gt; "0", which
    ''' differs from how the Equals filter on this column treats zero.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("User_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list raises an exception at Count, while an empty list is a silent no-op. Callers
    ''' holding an optional list must test for Nothing before calling.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "User_ID"
            QC.op = GalriVik.DataqueryOps.InQuery
            ' Values reach the criterion exactly as supplied. For example, " 5" keeps its leading
            ' space because no trimming is done here.
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds User_ID IS NULL semantics through the IsNull operator. No argument is needed, so this
    ''' filter cannot be skipped the way the value-based filters can.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Trim call only decides whether the text is blank; the untrimmed value is what gets
    ''' stored. For example, " bob " passes the test and is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact match with only four arguments. The absence of the trailing True is what
            ' separates this filter from the EqualsNoCase filter below.
            m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as a fifth argument to
    ''' AddCriteria; only the plain Equals filter omits it.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Only the operator differs from the Contains filter: Startswith instead of Contains, with the
    ''' same True flag and the same blank check.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted as the suffix, including text that is all spaces inside, such
    ''' as "a b".
    ''' </summary>
    Public Sub SetWhere_UserName_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the Equals filter and differs only by the True argument,
    ''' so the two methods give the same operator with different flag values.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on a short option code: "C" for Contains, "E" or empty for exact _Equals without
    ''' the flag, "SW" for Startswith, "EW" for EndsWith and "ENC" for _Equals with the flag. An
    ''' unrecognised code such as "X" matches no Case and adds nothing.
    ''' </summary>
    Public Sub SetWhere_UserName_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Select Case tests the Case clauses from the top and takes the first match. VB string
            ' comparison treats a Nothing QueryOption as equal to String.Empty, so Nothing behaves
            ' like the "E" code.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ' Both an empty QueryOption and Nothing end up here, giving the plain exact match
                ' without the True flag.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ' The "ENC" code produces the same call as the SetWhere_UserName_TX_EqualsNoCase
                ' method.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("UserName_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion over UserName_TX. Unlike the scalar text filters, it does not
    ''' drop blank entries, so a list containing "" passes that entry on.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "UserName_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on UserName_TX; the value and type name are placeholders because no
    ''' comparison value is needed.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_IsNull()
        m_DataQuery.AddCriteria("UserName_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UserName_TX_IsNotNull()
        m_DataQuery.AddCriteria("UserName_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate is tested before CDate and AndAlso short-circuits, so unparsable text is skipped
    ''' instead of raising InvalidCastException. Both calls parse using the current culture, so the
    ''' same text can mean different dates on differently configured machines.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The full Date, including any time part in the text, is compared. Unlike the
            ' DateTrunc filter, no TruncDate flag is set here.
            m_DataQuery.AddCriteria("Log_Date_Time_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form always turns date truncation on by calling the three-argument overload
    ''' with True.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Log_Date_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A blank or Nothing StartValue adds nothing, even if EndValue is a valid date. With two valid
    ''' dates this adds a Between; with only a valid start it adds an equality on the start date;
    ''' with an invalid start it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' If EndValue is Nothing, IsDate returns False rather than throwing, which sends
            ' control to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                QC.colname = "Log_Date_Time_DT"
                ' The start and end are stored in the order given and are not compared. A start
                ' later than the end is passed to the Between operator as it stands.
                QC.value = CDate(StartValue)
                ' Endvalue is set only in the Between branch; the equality branch leaves it
                ' untouched on its fresh criterion.
                QC.Endvalue = CDate(EndValue)
                QC.op = GalriVik.DataqueryOps.Between
                ' The TruncDate flag comes from the caller here, so the three-argument overload
                ' can request a Between on full date-time values by passing False.
                QC.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                QC.colname = "Log_Date_Time_DT"
                QC.value = CDate(StartValue)
                QC.op = GalriVik.DataqueryOps._Equals
                QC.TruncDate = TruncDateField
                ' This branch sets DataType to "DateTime"; the Between branch above sets no
                ' DataType and keeps whatever NewQueryCriteria provided.
                QC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' This gives the same criterion as the three-argument Range method with a Nothing end and
    ''' TruncDate True: _Equals on the parsed date with truncation and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            QC.colname = "Log_Date_Time_DT"
            QC.value = CDate(value)
            QC.op = GalriVik.DataqueryOps._Equals
            ' TruncDate is fixed to True, which is the only difference from the single-date branch
            ' of the Range method, where the caller chooses it.
            QC.TruncDate = True
            QC.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' The Date is taken as is, with no blank or parse check. A default Date value (Date.MinValue)
    ''' is still added, which lets almost every row pass this filter.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Log_Date_Time_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Takes a Date like the GreaterThan filter. Calling both on one instance gives an exclusive
    ''' window, whereas the Range method uses Between.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Log_Date_Time_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on Log_Date_Time_DT. "DateTime" is passed as the type name even though the
    ''' value slot holds String.Empty.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_IsNull()
        m_DataQuery.AddCriteria("Log_Date_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This is the complement of the null test above, for rows where a log time is present.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_IsNotNull()
        m_DataQuery.AddCriteria("Log_Date_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact, unflagged match on Event_TX. Whitespace-only text is treated as no filter, but inner
    ''' and edge spaces in real text are kept.
    ''' </summary>
    Public Sub SetWhere_Event_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Event_TX with the True flag, following the same pattern as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Event_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Event_TX. For example, "LOG" would be passed with Startswith and True; any
    ''' matching is left to the query layer.
    ''' </summary>
    Public Sub SetWhere_Event_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Event_TX; only the operator differs from the StartsWith filter.
    ''' </summary>
    Public Sub SetWhere_Event_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The operator is the same as the Equals filter on Event_TX; only the True argument differs.
    ''' </summary>
    Public Sub SetWhere_Event_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes work as in the UserName_TX dispatcher. For example, QueryOption "SW" with "LOG"
    ''' adds a Startswith criterion, while "sw" matches no Case under binary string comparison and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Event_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ' An empty code falls to the unflagged exact match, so a caller that forgets to
                ' set the option still gets a filter.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ' "ENC" selects the flagged exact match.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Event_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws at Count; an empty list adds nothing. The entries are not screened for
    ''' blanks the way the scalar Event_TX filters screen their single value.
    ''' </summary>
    Public Sub SetWhere_Event_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Event_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Event_TX. It is independent of any value filters already added on the
    ''' same column, so both kinds accumulate.
    ''' </summary>
    Public Sub SetWhere_Event_TX_IsNull()
        m_DataQuery.AddCriteria("Event_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Event_TX_IsNotNull()
        m_DataQuery.AddCriteria("Event_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Description_TX. A value of "  " is skipped, while " x" is kept with its
    ''' leading space.
    ''' </summary>
    Public Sub SetWhere_Description_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Description_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Description_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix variant for Description_TX; the blank rule and flag are the same as for Contains.
    ''' </summary>
    Public Sub SetWhere_Description_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant for Description_TX.
    ''' </summary>
    Public Sub SetWhere_Description_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This filter differs from the plain Description_TX Equals only by the True flag.
    ''' </summary>
    Public Sub SetWhere_Description_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same five codes and the same fall-through to no criterion for unknown codes apply as for
    ''' the other text columns. The blank value check runs before the code is examined, so a blank
    ''' value with any code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Description_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ' Empty or Nothing QueryOption lands on the unflagged exact match.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' This IN filter sets the column, operator and StaticInValues on the object from
    ''' NewQueryCriteria and does not check the entries.
    ''' </summary>
    Public Sub SetWhere_Description_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Description_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Description_TX, for rows with no description value.
    ''' </summary>
    Public Sub SetWhere_Description_TX_IsNull()
        m_DataQuery.AddCriteria("Description_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Description_TX_IsNotNull()
        m_DataQuery.AddCriteria("Description_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Result_TX, subject to the blank check only; no list of allowed values is
    ''' enforced here.
    ''' </summary>
    Public Sub SetWhere_Result_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Result_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Result_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Result_TX.
    ''' </summary>
    Public Sub SetWhere_Result_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Result_TX.
    ''' </summary>
    Public Sub SetWhere_Result_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This is the flagged twin of the Result_TX Equals filter.
    ''' </summary>
    Public Sub SetWhere_Result_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches Result_TX filters by option code. For example, ("OK", "C") adds Contains with
    ''' True, ("OK", "") adds unflagged _Equals, and ("OK", "Q") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Result_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Result_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Result_TX from the caller's strings without filtering blanks or
    ''' duplicates.
    ''' </summary>
    Public Sub SetWhere_Result_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Result_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Result_TX.
    ''' </summary>
    Public Sub SetWhere_Result_TX_IsNull()
        m_DataQuery.AddCriteria("Result_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Result_TX_IsNotNull()
        m_DataQuery.AddCriteria("Result_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Reg_NR follows the numeric ID rules even though it is not named as an ID. "12" becomes 12D,
    ''' and "0" is ignored because it equals zero.
    ''' </summary>
    Public Sub SetWhere_Reg_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Decimal-looking text such as "1.5" also passes IsNumeric and is stored as 1.5D; the
            ' method does not require a whole number.
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Reg_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative numbers are accepted for the lower bound, unlike in the Reg_NR Equals
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Reg_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The Reg_NR strings are not converted to Decimal or checked with IsNumeric before they become
    ''' IN values.
    ''' </summary>
    Public Sub SetWhere_Reg_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Reg_NR"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Reg_NR with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Reg_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_IP_Address_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on IP_Address_TX, which can match any address containing the given fragment.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on IP_Address_TX. For example, "192.168." selects addresses that begin with
    ''' those characters; the text is not parsed as an address.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on IP_Address_TX.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This is the flagged exact match on IP_Address_TX.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches IP_Address_TX filters by the same option codes; an unrecognised code leaves the
    ''' query unchanged.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("IP_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for IP_Address_TX; entries are plain strings with no format check.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "IP_Address_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on IP_Address_TX, for rows recorded without an address.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_IsNull()
        m_DataQuery.AddCriteria("IP_Address_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_IP_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("IP_Address_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cashier_Time_ID uses the numeric exact-match rules: blank, non-numeric and zero inputs add
    ''' nothing, and other numbers are stored as Decimal.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Cashier_Time_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the lower-bound filter on Cashier_Time_ID; "0" is accepted and yields
    ''' Cashier_Time_ID &gt; "0".
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cashier_Time_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Cashier_Time_ID from unconverted strings; a Nothing list throws
    ''' at Count.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Cashier_Time_ID"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Cashier_Time_ID, which selects rows with no cashier time link.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_IsNull()
        m_DataQuery.AddCriteria("Cashier_Time_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cashier_Time_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cashier_Time_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Log_ID exact match with the zero rule: "0", "-0" and "0.0" all compare equal to 0 and are
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Log_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Log_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on Log_ID. The raw text is stored, so "007" goes through as "007" rather than 7.
    ''' </summary>
    Public Sub SetWhere_Log_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Log_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Log_ID from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Log_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Log_ID"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Log_ID.
    ''' </summary>
    Public Sub SetWhere_Log_ID_IsNull()
        m_DataQuery.AddCriteria("Log_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Log_ID_IsNotNull()
        m_DataQuery.AddCriteria("Log_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact date-time match on Creat_DT after IsDate validation. Text that IsDate rejects is
    ''' skipped without error.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults the Creat_DT range to truncated comparison by passing True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The rules match the Log_Date_Time_DT range: Between when both ends parse, single-date
    ''' equality when only the start parses, and nothing when the start is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Only the start is tested for blankness; a whitespace-only EndValue fails IsDate and
            ' leads to the equality branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                QC.colname = "Creat_DT"
                QC.value = CDate(StartValue)
                QC.Endvalue = CDate(EndValue)
                QC.op = GalriVik.DataqueryOps.Between
                QC.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                QC.colname = "Creat_DT"
                QC.value = CDate(StartValue)
                QC.op = GalriVik.DataqueryOps._Equals
                QC.TruncDate = TruncDateField
                QC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with truncation forced on. This is the same as the Creat_DT range
    ''' method called with a Nothing end and True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            QC.colname = "Creat_DT"
            QC.value = CDate(value)
            QC.op = GalriVik.DataqueryOps._Equals
            QC.TruncDate = True
            QC.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Strict lower bound on Creat_DT. The Date parameter removes the need for parsing, but no
    ''' default-value check is made.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Creat_DT. Paired with the GreaterThan filter, it leaves out both end
    ''' points, unlike the Between criterion the range method builds.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY as text, unflagged.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This is the flagged exact match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Creat_BY; the Case order means empty or Nothing gives the
    ''' unflagged "E" behaviour.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Creat_BY; blank entries in the list are passed through.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Creat_BY"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact date-time match on Mod_DT after IsDate validation. It parses with CDate under the
    ''' current culture, like the other date filters.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument Mod_DT range; truncation defaults to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The Mod_DT range decision mirrors the other range methods: two valid dates give Between, one
    ''' valid start gives equality, and a blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both IsDate calls run even though the ElseIf repeats the start test. The first
            ' failure of IsDate(EndValue) is what routes control to the equality branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                QC.colname = "Mod_DT"
                QC.value = CDate(StartValue)
                QC.Endvalue = CDate(EndValue)
                QC.op = GalriVik.DataqueryOps.Between
                QC.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                QC.colname = "Mod_DT"
                QC.value = CDate(StartValue)
                QC.op = GalriVik.DataqueryOps._Equals
                QC.TruncDate = TruncDateField
                QC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Day-level equality on Mod_DT through the TruncDate flag forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            QC.colname = "Mod_DT"
            QC.value = CDate(value)
            QC.op = GalriVik.DataqueryOps._Equals
            QC.TruncDate = True
            QC.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Strict lower bound on Mod_DT, taking a Date with no validation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on Mod_DT, which selects rows that have never been given a modification
    ''' time.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY as text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Mod_BY with the same mapping and the same silent no-op for
    ''' unknown codes.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Mod_BY"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is treated as plain text: any non-blank string is accepted for the exact match, not
    ''' only particular flag letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The text-style family is applied to Activ_YN as well, so a substring search with the True
    ''' flag is available for it.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Activ_YN. For example, passing "y" here rather than to the unflagged
    ''' Equals filter is the only way to send the True argument with _Equals on this column.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Activ_YN; the rules are the same as for the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Activ_YN from the given strings, for example a list holding two
    ''' flag values.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Activ_YN"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Store_Name_TX, unflagged.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Store_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Store_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Store_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Store_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Store_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Store_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Store_Name_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Store_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Store_Number_TX is compared as text, not run through IsNumeric, so "007" and "7" are
    ''' different values and "0" is a valid exact match here.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Store_Number_TX; for example, "12" would also match a longer store number
    ''' that contains those digits.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Store_Number_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Store_Number_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Store_Number_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Store_Number_TX; the value's digits play no part in choosing the
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Store_Number_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Store_Number_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Store_Number_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_Number_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Users_UserID follows the numeric exact-match rule, so "0" is skipped while "5" becomes 5D.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on Users_UserID; numeric text including zero is accepted and stored as text.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Users_UserID from unconverted strings.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Users_UserID"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Users_UserID, which selects rows where no such user id is present.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IsNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Users_Name_TX as text.
    ''' </summary>
    Public Sub SetWhere_Users_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Users_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Users_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Users_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Users_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Users_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Users_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Users_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Users_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Users_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Users_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Users_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Users_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Users_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Users_Name_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Users_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Users_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Users_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Users_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Users_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Filters on Users_UserName_TX, a separate column from UserName_TX; criteria on one do not
    ''' affect the other.
    ''' </summary>
    Public Sub SetWhere_Users_UserName_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Users_UserName_TX.
    ''' </summary>
    Public Sub SetWhere_Users_UserName_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Users_UserName_TX.
    ''' </summary>
    Public Sub SetWhere_Users_UserName_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Users_UserName_TX.
    ''' </summary>
    Public Sub SetWhere_Users_UserName_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Users_UserName_TX.
    ''' </summary>
    Public Sub SetWhere_Users_UserName_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Users_UserName_TX.
    ''' </summary>
    Public Sub SetWhere_Users_UserName_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Users_UserName_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Users_UserName_TX.
    ''' </summary>
    Public Sub SetWhere_Users_UserName_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Users_UserName_TX"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Users_UserName_TX.
    ''' </summary>
    Public Sub SetWhere_Users_UserName_TX_IsNull()
        m_DataQuery.AddCriteria("Users_UserName_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Users_UserName_TX_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserName_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Users_UserNum takes the text path with type "String" and no IsNumeric or zero check, so "0"
    ''' and "A1" both add an exact match.
    ''' </summary>
    Public Sub SetWhere_Users_UserNum_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Users_UserNum. Because the column is handled as text, "1" would match any
    ''' value containing that digit.
    ''' </summary>
    Public Sub SetWhere_Users_UserNum_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Users_UserNum.
    ''' </summary>
    Public Sub SetWhere_Users_UserNum_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Users_UserNum.
    ''' </summary>
    Public Sub SetWhere_Users_UserNum_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Users_UserNum.
    ''' </summary>
    Public Sub SetWhere_Users_UserNum_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Users_UserNum.
    ''' </summary>
    Public Sub SetWhere_Users_UserNum(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps.Startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Users_UserNum", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the IN criterion for Users_UserNum; as with every IN filter here, a Nothing list
    ''' throws at Count.
    ''' </summary>
    Public Sub SetWhere_Users_UserNum_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Users_UserNum"
            QC.op = GalriVik.DataqueryOps.InQuery
            QC.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Users_UserNum.
    ''' </summary>
    Public Sub SetWhere_Users_UserNum_IsNull()
        m_DataQuery.AddCriteria("Users_UserNum", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds the not-null counterpart for Users_UserNum.
    ''' </summary>
    Public Sub SetWhere_Users_UserNum_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserNum", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
