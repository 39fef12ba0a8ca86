' Builds filter criteria for cashier log records on the m_DataQuery object inherited from
' BaseQueryHelper, and sorts results by LOG_ID by default. Each public method handles one column
' and one kind of comparison, and most take a raw string and validate it before adding anything.
' Input that is Nothing, blank or unparseable adds no criterion, so callers can pass unchecked
' form values straight through. Each successful call adds its own criterion, so the caller sets up
' a filter by making several calls before the base class runs the query.
Imports GalriVik

Public Class PosCshrLogQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Sets only the default sort column; a caller can still overwrite OrderBy after construction.
    ''' </summary>
    Public Sub New()
        MyBase.OrderBy = "LOG_ID"
    End Sub

#Region "Where Methods"

    ''' <summary>
    ''' Needs a non-blank numeric string, and skips zero, so "0" or "0.00" add nothing while "42"
    ''' adds EMP_ID = 42 as a Decimal. CDbl is used only for the zero test and CDec supplies the
    ''' stored value.
    ''' </summary>
    Public Sub SetWhere_EMP_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
                m_DataQuery.AddCriteria("EMP_ID", CDec(value), DataqueryOps._Equals)
            End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, this accepts zero and passes the original string rather than a
    ''' converted number. For example, " 5" passes IsNumeric and is sent as " 5", untrimmed.
    ''' </summary>
    Public Sub SetWhere_EMP_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("EMP_ID", value, DataqueryOps.GreaterThan)
            End If
    End Sub

    ''' <summary>
    ''' Takes no argument; String.Empty only fills the value slot that AddCriteria expects, because
    ''' an IsNull test has no value to compare.
    ''' </summary>
    Public Sub SetWhere_EMP_ID_IsNull()
        m_DataQuery.AddCriteria("EMP_ID", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The trim is used only for the blank check; the untrimmed value is what gets stored, so
    ''' surrounding spaces take part in the match.
    ''' </summary>
    Public Sub SetWhere_REF_CD_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                  m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps._Equals)
              End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fourth AddCriteria
    ''' argument, while plain Equals omits it.
    ''' </summary>
    Public Sub SetWhere_REF_CD_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                      m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps.Contains, True)
                  End If
    End Sub

    Public Sub SetWhere_REF_CD_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                      m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps.Startswith, True)
                  End If
    End Sub

    Public Sub SetWhere_REF_CD_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                      m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps.EndsWith, True)
                  End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_REF_CD_Equals only in passing True as the fourth argument to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_REF_CD_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                    m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps._Equals, True)
                End If
    End Sub

    ''' <summary>
    ''' Maps a short option code onto the single-purpose methods above: "C" contains, "E" exact,
    ''' "SW" starts with, "EW" ends with, "ENC" exact with the True flag. An unrecognised code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_REF_CD(ByVal value As String, QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' VB string comparison treats Nothing as equal to an empty string, so a Nothing option
            ' also lands in the "E" branch below and gets the exact match without the True flag.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps.Contains, True)
                Return
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps._Equals)
                Return
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps.Startswith, True)
                Return
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps.EndsWith, True)
                Return
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch; an empty option has already been taken by the
                ' "E" test above.
                m_DataQuery.AddCriteria("REF_CD", value, DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    Public Sub SetWhere_REF_CD_IsNull()
        m_DataQuery.AddCriteria("REF_CD", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate parse with the current culture, so the same text can be accepted or
    ''' rejected on different machines. The stored value is a full Date with its time part, and no
    ''' TruncDate is set here.
    ''' </summary>
    Public Sub SetWhere_LOG_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
                      m_DataQuery.AddCriteria("LOG_DT", CDate(value), DataqueryOps._Equals)
                  End If
    End Sub

    ''' <summary>
    ''' Defaults to truncated comparison, so a start of noon and an end of noon on the same day
    ''' still cover the whole day, provided the query layer honours TruncDate.
    ''' </summary>
    Public Sub SetWhere_LOG_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_LOG_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue must be a non-blank date string or nothing is added. If both values parse, one
    ''' Between criterion is built; if only the start parses, it falls back to an Equals on the
    ''' start date. A valid start with an empty or invalid end therefore becomes a single-day match,
    ''' not an open-ended range.
    ''' </summary>
    Public Sub SetWhere_LOG_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                ' Fills the object returned by NewQueryCriteria instead of calling AddCriteria,
                ' because Between needs Endvalue and TruncDate, which the AddCriteria calls in
                ' this class never supply.
                With m_DataQuery.NewQueryCriteria
                    .colname = "LOG_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf (IsDate(StartValue)) Then
                ' Endvalue is left unset in this fallback because an Equals test uses only value.
                With m_DataQuery.NewQueryCriteria
                    .colname = "LOG_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_LOG_DT_Equals except that TruncDate is forced to True, so only the date
    ''' part is compared when the query layer applies truncation.
    ''' </summary>
    Public Sub SetWhere_LOG_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "LOG_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than a string, so no validation happens; a default Date value is passed
    ''' through unchanged.
    ''' </summary>
    Public Sub SetWhere_LOG_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("LOG_DT", value, DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Pairs with the other IsNull methods, which ignore the String.Empty value.
    ''' </summary>
    Public Sub SetWhere_LOG_DT_IsNull()
        m_DataQuery.AddCriteria("LOG_DT", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same numeric rule as EMP_ID: blank, non-numeric and zero inputs are skipped, and other
    ''' values are stored as Decimal.
    ''' </summary>
    Public Sub SetWhere_REG_NO_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
                m_DataQuery.AddCriteria("REG_NO_NR", CDec(value), DataqueryOps._Equals)
            End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the raw string is passed rather than a converted number.
    ''' </summary>
    Public Sub SetWhere_REG_NO_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("REG_NO_NR", value, DataqueryOps.GreaterThan)
            End If
    End Sub

    Public Sub SetWhere_REG_NO_NR_IsNull()
        m_DataQuery.AddCriteria("REG_NO_NR", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero is treated as "no filter", so a store id of 0 can never be matched with this method.
    ''' </summary>
    Public Sub SetWhere_STORE_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
                m_DataQuery.AddCriteria("STORE_ID", CDec(value), DataqueryOps._Equals)
            End If
    End Sub

    ''' <summary>
    ''' Same GreaterThan pattern as the other numeric columns: validated with IsNumeric but sent as
    ''' the original text.
    ''' </summary>
    Public Sub SetWhere_STORE_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("STORE_ID", value, DataqueryOps.GreaterThan)
            End If
    End Sub

    Public Sub SetWhere_STORE_ID_IsNull()
        m_DataQuery.AddCriteria("STORE_ID", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Uses the same numeric Equals rule as the other id columns.
    ''' </summary>
    Public Sub SetWhere_AUTH_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
                m_DataQuery.AddCriteria("AUTH_ID", CDec(value), DataqueryOps._Equals)
            End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, this lets "0" through, so passing "0" filters for AUTH_ID greater
    ''' than zero.
    ''' </summary>
    Public Sub SetWhere_AUTH_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("AUTH_ID", value, DataqueryOps.GreaterThan)
            End If
    End Sub

    Public Sub SetWhere_AUTH_ID_IsNull()
        m_DataQuery.AddCriteria("AUTH_ID", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' LOG_ID is also the default sort column, set in the constructor.
    ''' </summary>
    Public Sub SetWhere_LOG_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
                      m_DataQuery.AddCriteria("LOG_ID", CDec(value), DataqueryOps._Equals)
                  End If
    End Sub

    ''' <summary>
    ''' Useful for fetching records after a known id; the string is passed unconverted, as in the
    ''' other GreaterThan methods.
    ''' </summary>
    Public Sub SetWhere_LOG_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                      m_DataQuery.AddCriteria("LOG_ID", value, DataqueryOps.GreaterThan)
                  End If
    End Sub

    Public Sub SetWhere_LOG_ID_IsNull()
        m_DataQuery.AddCriteria("LOG_ID", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match with no fourth argument; the value is kept untrimmed, so a pasted address with
    ''' trailing spaces will be compared as typed.
    ''' </summary>
    Public Sub SetWhere_IP_ADDRESS_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps._Equals)
            End If
    End Sub

    Public Sub SetWhere_IP_ADDRESS_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                      m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps.Contains, True)
                  End If
    End Sub

    Public Sub SetWhere_IP_ADDRESS_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                      m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps.Startswith, True)
                  End If
    End Sub

    Public Sub SetWhere_IP_ADDRESS_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                      m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps.EndsWith, True)
                  End If
    End Sub

    ''' <summary>
    ''' Only the True fourth argument separates this from SetWhere_IP_ADDRESS_Equals.
    ''' </summary>
    Public Sub SetWhere_IP_ADDRESS_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                    m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps._Equals, True)
                End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_REF_CD, including the rule that an
    ''' empty or Nothing option gives the plain exact match.
    ''' </summary>
    Public Sub SetWhere_IP_ADDRESS(ByVal value As String, QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps.Contains, True)
                Return
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps._Equals)
                Return
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps.Startswith, True)
                Return
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps.EndsWith, True)
                Return
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", since empty options are caught by the "E" branch first.
                m_DataQuery.AddCriteria("IP_ADDRESS", value, DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    Public Sub SetWhere_IP_ADDRESS_IsNull()
        m_DataQuery.AddCriteria("IP_ADDRESS", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Parses with the current culture through IsDate and CDate, and compares the full Date value
    ''' without setting TruncDate.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
                      m_DataQuery.AddCriteria("CHANGE_DT", CDate(value), DataqueryOps._Equals)
                  End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField set to True, matching the LOG_DT overload.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_CHANGE_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mirrors the LOG_DT range method for CHANGE_DT: both dates valid gives Between, only a valid
    ''' start gives Equals, and a blank or invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' EndValue is not checked for Nothing separately; IsDate returns False for Nothing, so
            ' the Equals fallback handles it.
            If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "CHANGE_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf (IsDate(StartValue)) Then
                ' TruncDateField is still applied in this single-date case, so the two-argument
                ' overload gives a whole-day Equals.
                With m_DataQuery.NewQueryCriteria
                    .colname = "CHANGE_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' TruncDate is set to True regardless of caller choice; use SetWhere_CHANGE_DT_Range with
    ''' False for an untruncated comparison.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "CHANGE_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' No parsing step: the caller supplies a typed Date, and it is added exactly as given.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("CHANGE_DT", value, DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_CHANGE_DT_IsNull()
        m_DataQuery.AddCriteria("CHANGE_DT", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Text column, so there is no numeric or date check; any non-blank string is stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_UPLOAD_STS_CD_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                        m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps._Equals)
                    End If
    End Sub

    Public Sub SetWhere_UPLOAD_STS_CD_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                                  m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps.Contains, True)
                              End If
    End Sub

    Public Sub SetWhere_UPLOAD_STS_CD_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                                  m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps.Startswith, True)
                              End If
    End Sub

    Public Sub SetWhere_UPLOAD_STS_CD_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                                  m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps.EndsWith, True)
                              End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_UPLOAD_STS_CD_Equals only in the True fourth argument.
    ''' </summary>
    Public Sub SetWhere_UPLOAD_STS_CD_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
                    m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps._Equals, True)
                End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as the other text columns. An option outside "C", "E", "SW", "EW",
    ''' "ENC" or empty adds no criterion and raises no error.
    ''' </summary>
    Public Sub SetWhere_UPLOAD_STS_CD(ByVal value As String, QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps.Contains, True)
                Return
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps._Equals)
                Return
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps.Startswith, True)
                Return
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps.EndsWith, True)
                Return
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only when QueryOption is "ENC".
                m_DataQuery.AddCriteria("UPLOAD_STS_CD", value, DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    Public Sub SetWhere_UPLOAD_STS_CD_IsNull()
        m_DataQuery.AddCriteria("UPLOAD_STS_CD", String.Empty, DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero and blank values are skipped, and accepted values are stored as Decimal.
    ''' </summary>
    Public Sub SetWhere_CSHR_LOG_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
                m_DataQuery.AddCriteria("CSHR_LOG_ID", CDec(value), DataqueryOps._Equals)
            End If
    End Sub

    ''' <summary>
    ''' The raw string is forwarded, so formatting such as leading spaces reaches the query layer as
    ''' typed.
    ''' </summary>
    Public Sub SetWhere_CSHR_LOG_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("CSHR_LOG_ID", value, DataqueryOps.GreaterThan)
            End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test with no input; calling it together with a CSHR_LOG_ID value filter adds
    ''' both criteria.
    ''' </summary>
    Public Sub SetWhere_CSHR_LOG_ID_IsNull()
        m_DataQuery.AddCriteria("CSHR_LOG_ID", String.Empty, DataqueryOps.IsNull)
    End Sub

#End Region

End Class
