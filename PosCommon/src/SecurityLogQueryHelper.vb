' Builds the filter criteria for a security-log query by adding entries to the inherited
' m_DataQuery object. Every public setter handles one column and validates its own input: blank,
' null or unparseable text is ignored, numbers become Decimal, and dates are parsed with CDate.
' Most setters call AddCriteria. The date range and DateTrunc setters instead fill in the object
' returned by NewQueryCriteria, because they need Endvalue and TruncDate. The setters share no
' state except m_DataQuery, and each one adds at most one criterion per call, so a caller combines
' filters by calling several of them.
Imports GalriVik
Imports System
Imports System.Web


''' <summary>
''' Helper object for SecurityLog Query
''' </summary>
Public Class SecurityLogQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an exact-match criterion on Security_Log_ID. Null, blank and non-numeric input are
    ''' ignored, and so is any value equal to zero, so "0" cannot be used to search for ID zero.
    ''' </summary>
    Public Sub SetWhere_Security_Log_ID_Equals(value As String)
        ' OrElse short-circuits, so value.Trim() runs only when value is not Nothing. IsNumeric
        ' also accepts padded text such as " 12 ", which CDbl and CDec then convert.
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If
        ' Zero means "no filter". "0" and "0.00" pass IsNumeric but add nothing, while "15" goes
        ' on to become the Decimal 15.
        If (CDbl(value)) <> 0 Then
            ' CDec converts the text, so the stored value matches the "Decimal" type tag.
            m_DataQuery.AddCriteria("Security_Log_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, this one does not skip zero and passes the raw string rather than
    ''' a converted Decimal. "0" therefore adds Security_Log_ID greater than "0".
    ''' </summary>
    Public Sub SetWhere_Security_Log_ID_GreaterThan(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Security_Log_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Takes no input. String.Empty fills the value argument because an is-null test has no caller
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Security_Log_ID_IsNull()
        m_DataQuery.AddCriteria("Security_Log_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Store_ID uses the same numeric rules as Security_Log_ID: null, blank and non-numeric text
    ''' are dropped, and zero adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If
        If (CDbl(value)) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The raw text is kept here, so " 7" reaches AddCriteria with its leading space even though
    ''' IsNumeric accepted it.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Adds a null test on Store_ID with String.Empty as the placeholder value.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on User_ID. For example, "42" becomes Decimal 42, while "-0" gives CDbl -0,
    ''' which equals 0, so nothing is added.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If
        If (CDbl(value)) <> 0 Then
            m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on User_ID. The text is not converted and zero is not skipped.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Adds a null test on User_ID. No input is needed.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' The string setters check for emptiness after trimming but pass the untrimmed value. "   " is
    ''' ignored, while " bob " is sent with its spaces.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith pass a trailing True that the plain Equals setter leaves
    ''' out.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.contains, True)
    End Sub
    ''' <summary>
    ''' Starts-with match on UserName_TX, using the same blank check and the same trailing True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.startswith, True)
    End Sub
    Public Sub SetWhere_UserName_TX_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.endswith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_UserName_TX_Equals only in the trailing True passed with the same
    ''' _Equals operator.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Picks the operator from a short code: "C" for contains, "E" or empty for exact, "SW" for
    ''' starts-with, "EW" for ends-with, and "ENC" for equals with the True flag. Any other code
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_UserName_TX(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If

        ' If QueryOption is Nothing, it fails this test. VB string comparison treats Nothing as
        ' equal to String.Empty, so that case takes the "E" branch.
        If QueryOption = "C" Then ' Contains
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Null test on UserName_TX. String.Empty fills the value slot.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_IsNull()
        m_DataQuery.AddCriteria("UserName_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Log_Date_Time_DT. IsDate filters out text that CDate cannot parse, and both
    ''' use the current culture's date rules.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_Equals(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsDate(value) = False) Then
            Exit Sub
        End If
        ' The whole DateTime is compared. A date-only string parses to midnight of that day, and
        ' no TruncDate flag is set, unlike the DateTrunc setter.
        m_DataQuery.AddCriteria("Log_Date_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' This two-argument overload sets TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Log_Date_Time_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Adds a between criterion when both bounds parse as dates. When only the start parses, it
    ''' adds equality on the start date instead. When the start is blank or not a date, nothing is
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Only StartValue is checked for Nothing. EndValue can be Nothing because IsDate(Nothing)
        ' returns False, which leads to the single-date branch.
        If (StartValue Is Nothing) OrElse (String.IsNullOrEmpty(StartValue.Trim())) Then
            Exit Sub
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The fields are set on the object returned by NewQueryCriteria rather than passed to
            ' AddCriteria, because that route exposes Endvalue and TruncDate.
            With m_DataQuery.NewQueryCriteria()
                .colname = "Log_Date_Time_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                ' This branch leaves DataType unset. The single-date branch below sets it to
                ' "DateTime".
                .op = DataqueryOps.between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Log_Date_Time_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Equality on Log_Date_Time_DT with TruncDate always True. It is built through
    ''' NewQueryCriteria because AddCriteria, as used here, has no TruncDate argument.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_DateTrunc(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsDate(value) = False) Then
            Exit Sub
        End If
        With m_DataQuery.NewQueryCriteria()
            .colname = "Log_Date_Time_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing and no blank check. An unset Date
    ''' value still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Log_Date_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Null test on Log_Date_Time_DT. A String.Empty value goes in with the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Log_Date_Time_DT_IsNull()
        m_DataQuery.AddCriteria("Log_Date_Time_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Event_TX. Only null or all-whitespace input is rejected, and the value is
    ''' sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Event_TX_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains match on Event_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Event_TX_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps.contains, True)
    End Sub
    Public Sub SetWhere_Event_TX_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps.startswith, True)
    End Sub
    Public Sub SetWhere_Event_TX_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps.endswith, True)
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as the Equals setter, plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Event_TX_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same code table as SetWhere_UserName_TX. An empty or Nothing code gives a plain
    ''' exact match, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Event_TX(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If

        ' A blank value has already exited above, so this dispatch runs only for non-blank text.
        If QueryOption = "C" Then ' Contains
            m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Event_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Event_TX. No input is needed.
    ''' </summary>
    Public Sub SetWhere_Event_TX_IsNull()
        m_DataQuery.AddCriteria("Event_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Description_TX. It uses the same trimmed-blank check, but the original text
    ''' is passed on.
    ''' </summary>
    Public Sub SetWhere_Description_TX_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains match on Description_TX. Whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Description_TX_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.contains, True)
    End Sub
    Public Sub SetWhere_Description_TX_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.startswith, True)
    End Sub
    Public Sub SetWhere_Description_TX_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.endswith, True)
    End Sub
    Public Sub SetWhere_Description_TX_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatch by code for Description_TX. "C", "E", "SW", "EW" and "ENC" are recognised, and
    ''' anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Description_TX(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If

        If QueryOption = "C" Then ' Contains
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Description_TX with String.Empty as the placeholder.
    ''' </summary>
    Public Sub SetWhere_Description_TX_IsNull()
        m_DataQuery.AddCriteria("Description_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Result_TX. The value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Result_TX_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Result_TX_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps.contains, True)
    End Sub
    ''' <summary>
    ''' Starts-with match on Result_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Result_TX_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps.startswith, True)
    End Sub
    Public Sub SetWhere_Result_TX_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps.endswith, True)
    End Sub
    Public Sub SetWhere_Result_TX_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatch by code for Result_TX. An empty or Nothing code takes the exact-match branch before
    ''' "ENC" is tested.
    ''' </summary>
    Public Sub SetWhere_Result_TX(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If

        If QueryOption = "C" Then ' Contains
            m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Result_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Result_TX. No input is needed.
    ''' </summary>
    Public Sub SetWhere_Result_TX_IsNull()
        m_DataQuery.AddCriteria("Result_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Reg_NR. Fractions are not rejected, so "3.5" becomes Decimal 3.5, while "0"
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_NR_Equals(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If
        If (CDbl(value)) <> 0 Then
            m_DataQuery.AddCriteria("Reg_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Reg_NR. The raw string is passed and zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Reg_NR_GreaterThan(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Reg_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Null test on Reg_NR. String.Empty goes in with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Reg_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_NR", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on IP_Address_TX. The text is not checked for form, only for being non-blank.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains match on IP_Address_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps.contains, True)
    End Sub
    Public Sub SetWhere_IP_Address_TX_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps.startswith, True)
    End Sub
    Public Sub SetWhere_IP_Address_TX_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps.endswith, True)
    End Sub
    Public Sub SetWhere_IP_Address_TX_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatch by code for IP_Address_TX, following the same table as the other _TX columns.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If

        If QueryOption = "C" Then ' Contains
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("IP_Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Null test on IP_Address_TX.
    ''' </summary>
    Public Sub SetWhere_IP_Address_TX_IsNull()
        m_DataQuery.AddCriteria("IP_Address_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Cashier_Time_ID. Non-numeric text is ignored and zero is skipped, as with the
    ''' other ID columns.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_Equals(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If
        If (CDbl(value)) <> 0 Then
            m_DataQuery.AddCriteria("Cashier_Time_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Cashier_Time_ID with the unconverted string. "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_GreaterThan(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Cashier_Time_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Null test on Cashier_Time_ID.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_IsNull()
        m_DataQuery.AddCriteria("Cashier_Time_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Log_ID. "8" adds Log_ID equal to Decimal 8, and "0" or "abc" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Log_ID_Equals(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If
        If (CDbl(value)) <> 0 Then
            m_DataQuery.AddCriteria("Log_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Log_ID. The value is passed as text.
    ''' </summary>
    Public Sub SetWhere_Log_ID_GreaterThan(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsNumeric(value) = False) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Log_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Null test on Log_ID.
    ''' </summary>
    Public Sub SetWhere_Log_ID_IsNull()
        m_DataQuery.AddCriteria("Log_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_DT, including the time part. Text that IsDate rejects is ignored.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsDate(value) = False) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' This overload sets TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same logic as the Log_Date_Time_DT range: between when both bounds parse, equality on the
    ''' start when only the start parses, and nothing otherwise.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (StartValue Is Nothing) OrElse (String.IsNullOrEmpty(StartValue.Trim())) Then
            Exit Sub
        End If
        ' IsDate is checked on both bounds before any CDate call, so neither conversion can fail
        ' here.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsDate(value) = False) Then
            Exit Sub
        End If
        With m_DataQuery.NewQueryCriteria()
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Greater-than on Creat_DT. The Date argument needs no parsing and has no emptiness check.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY. Whitespace-only input is ignored, and other text is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains match on Creat_BY, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startswith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.endswith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatch by code for Creat_BY. Codes are compared exactly as written, and unrecognised codes
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If

        If QueryOption = "C" Then ' Contains
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_DT, with culture-based parsing through IsDate and CDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsDate(value) = False) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' This overload sets TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds a between or single-date equality criterion on Mod_DT. A blank or unparseable start
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (StartValue Is Nothing) OrElse (String.IsNullOrEmpty(StartValue.Trim())) Then
            Exit Sub
        End If
        ' A bad EndValue does not cancel the call. It only downgrades the criterion to equality on
        ' the start date.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Equality on Mod_DT with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If (value Is Nothing) OrElse ((String.IsNullOrEmpty(value.Trim())) OrElse IsDate(value) = False) Then
            Exit Sub
        End If
        With m_DataQuery.NewQueryCriteria()
            .colname = "Mod_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Greater-than on Mod_DT. Any Date, including an unset one, adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY. The value is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains match on Mod_BY, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatch by code for Mod_BY. A Nothing or empty code gives an exact match, and an unknown
    ''' code gives no criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If

        If QueryOption = "C" Then ' Contains
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Exact match on Activ_YN. Values are not restricted to any set, so any non-blank text is
    ''' accepted.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains match on Activ_YN, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
    End Sub
    ''' <summary>
    ''' Same _Equals operator as the Equals setter, plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatch by code for Activ_YN, with the same code table and fall-through as the other string
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim())) Then
            Exit Sub
        End If

        ' For example, ("Y", "C") adds contains on Activ_YN, and ("Y", "X") adds nothing.
        If QueryOption = "C" Then ' Contains
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Activ_YN. String.Empty fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnull)
    End Sub

End Class
