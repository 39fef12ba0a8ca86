#Region "Imports"
Imports GalriVik
#End Region

#Region "Query Helper Class"
''' <summary>
''' Builds search conditions for sale records by appending criteria to the inherited m_DataQuery.
''' Each SetWhere method adds at most one condition per call. Input that fails a method's guard is
''' dropped silently: no exception is raised and no condition is added. A caller cannot tell from
''' the return whether a filter was applied.
''' </summary>
Public Class PosSaleQueryHelper
    Inherits BaseQueryHelper

#Region "Properties"
#End Region

#Region "Constructors"

    ''' <summary>
    ''' Default Constructor - Minimum constructor for a data query helper.
    ''' </summary>
    Public Sub New()

        ' VB requires the base constructor call to be the first statement, so the base setup
        ' always runs before the default OrderBy of Sale_ID is set. Any sort set by the base
        ' constructor is replaced by Sale_ID.
        MyBase.New

        'Set the default sort order to the primary key column(s).
        MyBase.OrderBy = "Sale_ID"

    End Sub

#End Region

#Region "Auto-Generated Query Methods"

    ''' <summary>
    ''' Formats and adds Sale_ID Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Sale_ID to use in the Equals condition.</param>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' The guard runs left to right and AndAlso stops at the first False. The Nothing test
            ' has to come before value.Trim, or Trim throws. IsNumeric has to come before "value
            ' <> 0", because that comparison converts the string to a number and would throw
            ' InvalidCastException on text such as "abc". Because of the zero check, an input of
            ' "0" or "0.00" adds no condition, so this method cannot filter for a zero Sale_ID. A
            ' padded " 12 " passes every check, and CDec turns it into 12D.
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Sale_ID GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Sale_ID to use in the GreaterThan condition.</param>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Only IsNumeric is checked here, so zero and negative values are accepted, unlike the
            ' Equals form above. The string is passed as given, not run through CDec.
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Sale_ID IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        ' This has no input and no guard, so every call adds a condition. String.Empty fills the
        ' value argument for the IsNull operator.
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_Card_CD Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Cust_Card_CD to use in the Equals condition.</param>
    Public Sub SetWhere_Cust_Card_CD_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The Trim test only rejects blank or whitespace-only input. The untrimmed value is
            ' what gets passed, so " AB " is searched with its spaces. No trailing True is passed,
            ' which makes this the plain Equals form that SetWhere_Cust_Card_CD also uses for
            ' option "E".
            m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_Card_CD Contains condition to the query.
    ''' </summary>
    ''' <param name="value">The Cust_Card_CD to use in the Contains condition.</param>
    Public Sub SetWhere_Cust_Card_CD_Contains(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True matches the Contains branch of SetWhere_Cust_Card_CD for option
            ' "C". The value is not escaped or trimmed here.
            m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_Card_CD StartsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Cust_Card_CD to use in the StartsWith condition.</param>
    Public Sub SetWhere_Cust_Card_CD_StartsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as the SW option of SetWhere_Cust_Card_CD.
            m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_Card_CD EndsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Cust_Card_CD to use in the EndsWith condition.</param>
    Public Sub SetWhere_Cust_Card_CD_EndsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as the EW option of SetWhere_Cust_Card_CD.
            m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_Card_CD Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Cust_Card_CD to use in the Equals condition.</param>
    Public Sub SetWhere_Cust_Card_CD_EqualsNoCase(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The only difference from SetWhere_Cust_Card_CD_Equals is the trailing True. This is
            ' the form reached through option "ENC".
            m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_Card_CD condition to the query.
    ''' </summary>
    ''' <param name="value">The Cust_Card_CD to use in the condition.</param>
    ''' <param name="QueryOption">The query option to use.  If null or empty, the query option will default to "E" for "Equals".</param>
    ''' <remarks>The usable query options are:
    ''' <list type="bullet">
    ''' <item><term>C</term><description>Contains</description></item>
    ''' <item><term>E</term><description>Equals</description></item>
    ''' <item><term>SW</term><description>Starts with</description></item>
    ''' <item><term>EW</term><description>Ends with</description></item>
    ''' <item><term>ENC</term><description>Equals no case</description></item>
    ''' </list></remarks>
    Public Sub SetWhere_Cust_Card_CD(ByVal value As String, ByVal QueryOption As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Set the query based on the query option.
            Select Case QueryOption
                ' Option codes are matched exactly as listed, and the first Case that matches
                ' wins. Any other option string adds no condition, and nothing signals that it was
                ' ignored.
                Case "C"
                    m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps.Contains, True)
                ' In VB string comparison Nothing equals String.Empty, so both a Nothing and an
                ' empty QueryOption land here. They get the Equals form without the trailing True.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps.EndsWith, True)
                ' This is reached only by the literal "ENC". An empty option has already matched
                ' the "E" case above.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Cust_Card_CD", value, "String", DataQueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_Card_CD IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_CD_IsNull()
        ' This is unguarded, like the other IsNull setters, so it adds the condition on every
        ' call.
        m_DataQuery.AddCriteria("Cust_Card_CD", String.Empty, "String", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds emp_id Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The emp_id to use in the Equals condition.</param>
    Public Sub SetWhere_emp_id_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' The guard is the same as for Sale_ID: "0" and non-numeric input add nothing.
            ' IsNumeric is evaluated first so that "value <> 0" never sees text it cannot convert.
            ' CDec of "42" gives 42D.
            m_DataQuery.AddCriteria("emp_id", CDec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds emp_id GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The emp_id to use in the GreaterThan condition.</param>
    Public Sub SetWhere_emp_id_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero and negatives pass here because only IsNumeric is tested. The raw string is
            ' passed with data type "Decimal".
            m_DataQuery.AddCriteria("emp_id", value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds emp_id IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_emp_id_IsNull()
        ' No guard; the condition is added on every call.
        m_DataQuery.AddCriteria("emp_id", String.Empty, "Decimal", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds POS_Sale_NR Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The POS_Sale_NR to use in the Equals condition.</param>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' "0" is rejected by the "<> 0" check, so an Equals filter on a zero sale number
            ' cannot be built through this method. "1001" becomes 1001D through CDec.
            m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds POS_Sale_NR GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The POS_Sale_NR to use in the GreaterThan condition.</param>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Only IsNumeric gates this, so "0" and "-5" both add a condition.
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds POS_Sale_NR IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        ' Always adds the IsNull condition.
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Reg_Num_NR Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Reg_Num_NR to use in the Equals condition.</param>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' The guard order matters here as in the other numeric Equals setters. IsNumeric
            ' before "<> 0" avoids a conversion exception on non-numeric text.
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Reg_Num_NR GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Reg_Num_NR to use in the GreaterThan condition.</param>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike Equals, zero passes here.
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Reg_Num_NR IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        ' Unguarded, so each call adds the condition.
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Store_ID Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Store_ID to use in the Equals condition.</param>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' "0" and blank input are dropped without error. "3" becomes 3D.
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Store_ID GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Store_ID to use in the GreaterThan condition.</param>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero and negative input are accepted because only IsNumeric is checked.
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Store_ID IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        ' Always adds the condition.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_DT Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Trans_DT to use in the Equals condition.</param>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' IsDate and CDate both parse using the current culture, so the day and month order of
            ' the input follows the machine's settings. A string with no time part converts to
            ' midnight of that day. This path sets no TruncDate; use SetWhere_Trans_DT_DateTrunc
            ' for that.
            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_DT Range condition to the query.
    ''' Note that the TruncDate property will automatically be set to True.
    ''' </summary>
    ''' <param name="StartValue">The starting Trans_DT to use in the Range condition.</param>
    ''' <param name="EndValue">The ending Trans_DT to use in the Range condition.</param>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True for TruncDateField, as its summary states.
        Call Me.SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_DT Range condition to the query.
    ''' </summary>
    ''' <param name="StartValue">The starting Trans_DT to use in the Range condition.</param>
    ''' <param name="EndValue">The ending Trans_DT to use in the Range condition.</param>
    ''' <param name="TruncDateField">Indicates if the date field in the database should be truncated.</param>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Validate input before setting condition in query.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' StartValue is required, but EndValue is optional. IsDate(Nothing) and IsDate of an
            ' unparsable string both return False, which sends the call to the Equals branch below
            ' instead of failing. A StartValue that is not a date adds nothing at all, even when
            ' EndValue is valid.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Fields are set on the object returned by NewQueryCriteria inside the With block.
                ' The caller's TruncDateField is carried through, so the two-argument overload
                ' yields a truncated range.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataQueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' This is the fallback when EndValue is missing or not a date: a single-day Equals
                ' on StartValue. It still honours TruncDateField, so a range call with only a
                ' start date behaves like SetWhere_Trans_DT_DateTrunc when truncation is on.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .op = DataQueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_DT DateTrunc condition to the query.
    ''' </summary>
    ''' <param name="value">The starting Trans_DT to use in the DateTrunc condition.</param>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' TruncDate is forced to True whatever the caller wants. That is the only difference
            ' from SetWhere_Trans_DT_Equals, which leaves it unset.
            With m_DataQuery.NewQueryCriteria
                .colname = "Trans_DT"
                .value = CDate(value)
                .op = DataQueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With

        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_DT GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Trans_DT to use in the GreaterThan condition.</param>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As Date)
        ' The parameter is a Date, which is a value type, so there is no guard and a condition is
        ' always added. Passing Nothing gives Date.MinValue, and that still adds a GreaterThan
        ' condition.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataQueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_DT LessThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Trans_DT to use in the LessThan condition.</param>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As Date)
        ' This is unguarded for the same reason as GreaterThan: a Nothing argument becomes
        ' Date.MinValue and is still added.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataQueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_DT IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        ' Always adds the IsNull condition.
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Void_YN Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Void_YN to use in the Equals condition.</param>
    Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A whitespace-only value is rejected, but a padded one is passed untrimmed. No
            ' trailing True is given, so this is the form option "E" maps to in SetWhere_Void_YN.
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Void_YN Contains condition to the query.
    ''' </summary>
    ''' <param name="value">The Void_YN to use in the Contains condition.</param>
    Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "C" of SetWhere_Void_YN.
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Void_YN StartsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Void_YN to use in the StartsWith condition.</param>
    Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "SW".
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Void_YN EndsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Void_YN to use in the EndsWith condition.</param>
    Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "EW".
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Void_YN Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Void_YN to use in the Equals condition.</param>
    Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Void_YN_Equals only by the trailing True and is what
            ' option "ENC" maps to.
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Void_YN condition to the query.
    ''' </summary>
    ''' <param name="value">The Void_YN to use in the condition.</param>
    ''' <param name="QueryOption">The query option to use.  If null or empty, the query option will default to "E" for "Equals".</param>
    ''' <remarks>The usable query options are:
    ''' <list type="bullet">
    ''' <item><term>C</term><description>Contains</description></item>
    ''' <item><term>E</term><description>Equals</description></item>
    ''' <item><term>SW</term><description>Starts with</description></item>
    ''' <item><term>EW</term><description>Ends with</description></item>
    ''' <item><term>ENC</term><description>Equals no case</description></item>
    ''' </list></remarks>
    Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Set the query based on the query option.
            Select Case QueryOption
                ' Only the listed codes add a condition. An unlisted option, including one in a
                ' different letter case, is matched by no Case and is dropped.
                Case "C"
                    m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps.Contains, True)
                ' Both a Nothing and an empty QueryOption match here, because VB compares Nothing
                ' equal to String.Empty.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Void_YN", value, "String", DataQueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Void_YN IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNull()
        ' Unguarded, so each call adds the condition.
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_Complete_DT Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Trans_Complete_DT to use in the Equals condition.</param>
    Public Sub SetWhere_Trans_Complete_DT_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Parsing follows the current culture, as in SetWhere_Trans_DT_Equals. No TruncDate is
            ' set, so the time part of the converted value is kept in the condition.
            m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_Complete_DT Range condition to the query.
    ''' Note that the TruncDate property will automatically be set to True.
    ''' </summary>
    ''' <param name="StartValue">The starting Trans_Complete_DT to use in the Range condition.</param>
    ''' <param name="EndValue">The ending Trans_Complete_DT to use in the Range condition.</param>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with TruncDateField set to True.
        Call Me.SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_Complete_DT Range condition to the query.
    ''' </summary>
    ''' <param name="StartValue">The starting Trans_Complete_DT to use in the Range condition.</param>
    ''' <param name="EndValue">The ending Trans_Complete_DT to use in the Range condition.</param>
    ''' <param name="TruncDateField">Indicates if the date field in the database should be truncated.</param>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Validate input before setting condition in query.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A range is built only when both strings parse as dates. A missing or bad EndValue
            ' falls through to the single-date Equals branch, and a bad StartValue adds nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The caller's TruncDateField value is carried into the range criteria.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_Complete_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataQueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' This is the start-only fallback and keeps the caller's truncation flag.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_Complete_DT"
                    .value = CDate(StartValue)
                    .op = DataQueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_Complete_DT DateTrunc condition to the query.
    ''' </summary>
    ''' <param name="value">The starting Trans_Complete_DT to use in the DateTrunc condition.</param>
    Public Sub SetWhere_Trans_Complete_DT_DateTrunc(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' TruncDate is always True here, regardless of any caller setting.
            With m_DataQuery.NewQueryCriteria
                .colname = "Trans_Complete_DT"
                .value = CDate(value)
                .op = DataQueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With

        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_Complete_DT GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Trans_Complete_DT to use in the GreaterThan condition.</param>
    Public Sub SetWhere_Trans_Complete_DT_GreaterThan(ByVal value As Date)
        ' There is no guard because a Date cannot be Nothing; Nothing arrives as Date.MinValue and
        ' is added.
        m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", DataQueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_Complete_DT LessThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Trans_Complete_DT to use in the LessThan condition.</param>
    Public Sub SetWhere_Trans_Complete_DT_LessThan(ByVal value As Date)
        ' Always adds a condition; a Nothing argument is passed as Date.MinValue.
        m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", DataQueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Formats and adds Trans_Complete_DT IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_IsNull()
        ' Always adds the IsNull condition.
        m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds ref_sale_sts_cd Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The ref_sale_sts_cd to use in the Equals condition.</param>
    Public Sub SetWhere_ref_sale_sts_cd_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A blank value is rejected, but surrounding spaces are kept in the value passed. This
            ' is the Equals form without the trailing True.
            m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds ref_sale_sts_cd Contains condition to the query.
    ''' </summary>
    ''' <param name="value">The ref_sale_sts_cd to use in the Contains condition.</param>
    Public Sub SetWhere_ref_sale_sts_cd_Contains(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "C" of SetWhere_ref_sale_sts_cd.
            m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds ref_sale_sts_cd StartsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The ref_sale_sts_cd to use in the StartsWith condition.</param>
    Public Sub SetWhere_ref_sale_sts_cd_StartsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "SW".
            m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds ref_sale_sts_cd EndsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The ref_sale_sts_cd to use in the EndsWith condition.</param>
    Public Sub SetWhere_ref_sale_sts_cd_EndsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "EW".
            m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds ref_sale_sts_cd Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The ref_sale_sts_cd to use in the Equals condition.</param>
    Public Sub SetWhere_ref_sale_sts_cd_EqualsNoCase(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is the Equals form with the trailing True, the one reached by option "ENC".
            m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds ref_sale_sts_cd condition to the query.
    ''' </summary>
    ''' <param name="value">The ref_sale_sts_cd to use in the condition.</param>
    ''' <param name="QueryOption">The query option to use.  If null or empty, the query option will default to "E" for "Equals".</param>
    ''' <remarks>The usable query options are:
    ''' <list type="bullet">
    ''' <item><term>C</term><description>Contains</description></item>
    ''' <item><term>E</term><description>Equals</description></item>
    ''' <item><term>SW</term><description>Starts with</description></item>
    ''' <item><term>EW</term><description>Ends with</description></item>
    ''' <item><term>ENC</term><description>Equals no case</description></item>
    ''' </list></remarks>
    Public Sub SetWhere_ref_sale_sts_cd(ByVal value As String, ByVal QueryOption As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Set the query based on the query option.
            Select Case QueryOption
                ' Option codes must match exactly; anything else is skipped without notice.
                Case "C"
                    m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps.Contains, True)
                ' Both a Nothing and an empty QueryOption end up here.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("ref_sale_sts_cd", value, "String", DataQueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds ref_sale_sts_cd IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_ref_sale_sts_cd_IsNull()
        ' Unguarded; every call adds the condition.
        m_DataQuery.AddCriteria("ref_sale_sts_cd", String.Empty, "String", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Total_NR Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Total_NR to use in the Equals condition.</param>
    Public Sub SetWhere_Total_NR_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' The zero check rejects "0", so a filter for a zero total cannot be built with
            ' Equals. "19.99" passes IsNumeric and CDec turns it into 19.99D. The decimal
            ' separator follows the current culture.
            m_DataQuery.AddCriteria("Total_NR", CDec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Total_NR GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Total_NR to use in the GreaterThan condition.</param>
    Public Sub SetWhere_Total_NR_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Only IsNumeric is checked, so "0" and negative totals are accepted here.
            m_DataQuery.AddCriteria("Total_NR", value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Total_NR IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Total_NR_IsNull()
        ' Always adds the condition.
        m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds change_dt Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The change_dt to use in the Equals condition.</param>
    Public Sub SetWhere_change_dt_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The input is parsed with the current culture. A value without a time part becomes
            ' midnight, and no truncation is requested.
            m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds change_dt Range condition to the query.
    ''' Note that the TruncDate property will automatically be set to True.
    ''' </summary>
    ''' <param name="StartValue">The starting change_dt to use in the Range condition.</param>
    ''' <param name="EndValue">The ending change_dt to use in the Range condition.</param>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with truncation on.
        Call Me.SetWhere_change_dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Formats and adds change_dt Range condition to the query.
    ''' </summary>
    ''' <param name="StartValue">The starting change_dt to use in the Range condition.</param>
    ''' <param name="EndValue">The ending change_dt to use in the Range condition.</param>
    ''' <param name="TruncDateField">Indicates if the date field in the database should be truncated.</param>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Validate input before setting condition in query.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both bounds must parse as dates to build a range. Otherwise the Equals branch below
            ' runs on StartValue alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The range keeps the TruncDateField supplied by the caller.
                With m_DataQuery.NewQueryCriteria
                    .colname = "change_dt"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataQueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' This is the start-only fallback. It keeps the caller's truncation flag and sets
                ' DataType to "DateTime".
                With m_DataQuery.NewQueryCriteria
                    .colname = "change_dt"
                    .value = CDate(StartValue)
                    .op = DataQueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds change_dt DateTrunc condition to the query.
    ''' </summary>
    ''' <param name="value">The starting change_dt to use in the DateTrunc condition.</param>
    Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' TruncDate is forced to True.
            With m_DataQuery.NewQueryCriteria
                .colname = "change_dt"
                .value = CDate(value)
                .op = DataQueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With

        End If
    End Sub

    ''' <summary>
    ''' Formats and adds change_dt GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The change_dt to use in the GreaterThan condition.</param>
    Public Sub SetWhere_change_dt_GreaterThan(ByVal value As Date)
        ' No guard is possible on a Date argument; Nothing becomes Date.MinValue and is still
        ' added.
        m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataQueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Formats and adds change_dt LessThan condition to the query.
    ''' </summary>
    ''' <param name="value">The change_dt to use in the LessThan condition.</param>
    Public Sub SetWhere_change_dt_LessThan(ByVal value As Date)
        ' Always adds a condition, even for Date.MinValue.
        m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataQueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Formats and adds change_dt IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_change_dt_IsNull()
        ' Always adds the IsNull condition.
        m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Activ_YN Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Activ_YN to use in the Equals condition.</param>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Whitespace-only input is dropped and padded input is kept as is. There is no
            ' trailing True; this is option "E" of SetWhere_Activ_YN.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Activ_YN Contains condition to the query.
    ''' </summary>
    ''' <param name="value">The Activ_YN to use in the Contains condition.</param>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "C".
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Activ_YN StartsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Activ_YN to use in the StartsWith condition.</param>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "SW".
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Activ_YN EndsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Activ_YN to use in the EndsWith condition.</param>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "EW".
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Activ_YN Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Activ_YN to use in the Equals condition.</param>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is the Equals form with the trailing True, the one reached by option "ENC".
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Activ_YN condition to the query.
    ''' </summary>
    ''' <param name="value">The Activ_YN to use in the condition.</param>
    ''' <param name="QueryOption">The query option to use.  If null or empty, the query option will default to "E" for "Equals".</param>
    ''' <remarks>The usable query options are:
    ''' <list type="bullet">
    ''' <item><term>C</term><description>Contains</description></item>
    ''' <item><term>E</term><description>Equals</description></item>
    ''' <item><term>SW</term><description>Starts with</description></item>
    ''' <item><term>EW</term><description>Ends with</description></item>
    ''' <item><term>ENC</term><description>Equals no case</description></item>
    ''' </list></remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Set the query based on the query option.
            Select Case QueryOption
                ' Unlisted option codes add no condition.
                Case "C"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.Contains, True)
                ' A Nothing or empty option selects this Equals form.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Activ_YN IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' Unguarded; every call adds the condition.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_ID Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Cust_ID to use in the Equals condition.</param>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' IsNumeric runs before "<> 0", so text input is rejected instead of throwing. "0" is
            ' rejected by the zero check. "250" becomes 250D.
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_ID GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Cust_ID to use in the GreaterThan condition.</param>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero and negative values pass because only IsNumeric is tested.
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Cust_ID IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        ' Always adds the condition.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Card_No_TX Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Card_No_TX to use in the Equals condition.</param>
    Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input is dropped and padded input is passed untrimmed. This is the form option
            ' "E" maps to.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Card_No_TX Contains condition to the query.
    ''' </summary>
    ''' <param name="value">The Card_No_TX to use in the Contains condition.</param>
    Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "C" of SetWhere_Card_No_TX.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Card_No_TX StartsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Card_No_TX to use in the StartsWith condition.</param>
    Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "SW".
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Card_No_TX EndsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Card_No_TX to use in the EndsWith condition.</param>
    Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "EW".
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Card_No_TX Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Card_No_TX to use in the Equals condition.</param>
    Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from the Equals form only by the trailing True.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Card_No_TX condition to the query.
    ''' </summary>
    ''' <param name="value">The Card_No_TX to use in the condition.</param>
    ''' <param name="QueryOption">The query option to use.  If null or empty, the query option will default to "E" for "Equals".</param>
    ''' <remarks>The usable query options are:
    ''' <list type="bullet">
    ''' <item><term>C</term><description>Contains</description></item>
    ''' <item><term>E</term><description>Equals</description></item>
    ''' <item><term>SW</term><description>Starts with</description></item>
    ''' <item><term>EW</term><description>Ends with</description></item>
    ''' <item><term>ENC</term><description>Equals no case</description></item>
    ''' </list></remarks>
    Public Sub SetWhere_Card_No_TX(ByVal value As String, ByVal QueryOption As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Set the query based on the query option.
            Select Case QueryOption
                ' Only the exact listed codes are honoured; any other option adds nothing.
                Case "C"
                    m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps.Contains, True)
                ' A Nothing or empty QueryOption matches this case.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataQueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Card_No_TX IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IsNull()
        ' Unguarded; every call adds the condition.
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Invoice_ID Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Invoice_ID to use in the Equals condition.</param>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' The same guard as the other numeric Equals setters applies: "0" and non-numeric
            ' input add nothing. "7" becomes 7D.
            m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Invoice_ID GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Invoice_ID to use in the GreaterThan condition.</param>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Accepts zero and negatives, since only IsNumeric is tested.
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Invoice_ID IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        ' Always adds the condition.
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Total_Points_Earned_NR Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Total_Points_Earned_NR to use in the Equals condition.</param>
    Public Sub SetWhere_Total_Points_Earned_NR_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' Because "0" is rejected, sales that earned zero points cannot be selected through
            ' Equals. Use GreaterThan or IsNull instead. "15" becomes 15D.
            m_DataQuery.AddCriteria("Total_Points_Earned_NR", CDec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Total_Points_Earned_NR GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The Total_Points_Earned_NR to use in the GreaterThan condition.</param>
    Public Sub SetWhere_Total_Points_Earned_NR_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' "0" is accepted here, so this can select rows with points above zero.
            m_DataQuery.AddCriteria("Total_Points_Earned_NR", value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Total_Points_Earned_NR IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Total_Points_Earned_NR_IsNull()
        ' Always adds the condition.
        m_DataQuery.AddCriteria("Total_Points_Earned_NR", String.Empty, "Decimal", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds Sale_Sts_CD Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Sale_Sts_CD to use in the Equals condition.</param>
    Public Sub SetWhere_Sale_Sts_CD_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A padded value is passed with its spaces. This is the Equals form used by option
            ' "E".
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Sale_Sts_CD Contains condition to the query.
    ''' </summary>
    ''' <param name="value">The Sale_Sts_CD to use in the Contains condition.</param>
    Public Sub SetWhere_Sale_Sts_CD_Contains(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "C" of SetWhere_Sale_Sts_CD.
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Sale_Sts_CD StartsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Sale_Sts_CD to use in the StartsWith condition.</param>
    Public Sub SetWhere_Sale_Sts_CD_StartsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "SW".
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Sale_Sts_CD EndsWith condition to the query.
    ''' </summary>
    ''' <param name="value">The Sale_Sts_CD to use in the EndsWith condition.</param>
    Public Sub SetWhere_Sale_Sts_CD_EndsWith(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as option "EW".
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Sale_Sts_CD Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The Sale_Sts_CD to use in the Equals condition.</param>
    Public Sub SetWhere_Sale_Sts_CD_EqualsNoCase(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is the Equals form with the trailing True, the one reached by option "ENC".
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Sale_Sts_CD condition to the query.
    ''' </summary>
    ''' <param name="value">The Sale_Sts_CD to use in the condition.</param>
    ''' <param name="QueryOption">The query option to use.  If null or empty, the query option will default to "E" for "Equals".</param>
    ''' <remarks>The usable query options are:
    ''' <list type="bullet">
    ''' <item><term>C</term><description>Contains</description></item>
    ''' <item><term>E</term><description>Equals</description></item>
    ''' <item><term>SW</term><description>Starts with</description></item>
    ''' <item><term>EW</term><description>Ends with</description></item>
    ''' <item><term>ENC</term><description>Equals no case</description></item>
    ''' </list></remarks>
    Public Sub SetWhere_Sale_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Set the query based on the query option.
            Select Case QueryOption
                ' Option codes are matched exactly; an unlisted code adds no condition and raises
                ' nothing.
                Case "C"
                    m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps.Contains, True)
                ' Both a Nothing and an empty QueryOption select this case.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataQueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds Sale_Sts_CD IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_Sale_Sts_CD_IsNull()
        ' Unguarded; every call adds the condition.
        m_DataQuery.AddCriteria("Sale_Sts_CD", String.Empty, "String", DataQueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formats and adds SuspendSale_ID Equals condition to the query.
    ''' </summary>
    ''' <param name="value">The SuspendSale_ID to use in the Equals condition.</param>
    Public Sub SetWhere_SuspendSale_ID_Equals(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' The numeric and non-zero checks only decide whether the call happens. The
            ' unconverted string is passed with data type "String", unlike the other ID columns,
            ' which use "Decimal".
            m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds SuspendSale_ID GreaterThan condition to the query.
    ''' </summary>
    ''' <param name="value">The SuspendSale_ID to use in the GreaterThan condition.</param>
    Public Sub SetWhere_SuspendSale_ID_GreaterThan(ByVal value As String)
        ' Validate input before setting condition in query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Only IsNumeric gates this. The value stays a string and is passed with data type
            ' "String".
            m_DataQuery.AddCriteria("SuspendSale_ID", value, "String", DataQueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Formats and adds SuspendSale_ID IsNull condition to the query.
    ''' </summary>
    Public Sub SetWhere_SuspendSale_ID_IsNull()
        ' Always adds the IsNull condition, using the same "String" data type as the other
        ' SuspendSale_ID setters.
        m_DataQuery.AddCriteria("SuspendSale_ID", String.Empty, "String", DataQueryOps.IsNull)
    End Sub

#End Region

End Class
#End Region
