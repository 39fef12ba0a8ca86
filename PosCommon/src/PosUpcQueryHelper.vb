' Builds filter criteria for UPC records on the inherited m_DataQuery, following the same
' per-column pattern as PosTaxQueryHelper. Numeric id columns validate and convert text, text
' columns pick a match operator, and CHANGE_DT builds date criteria. Every AddCriteria call here
' uses the overload without a type-name string, and the NewQueryCriteria branches never set
' DataType, so no column type is named anywhere in this class. Blank or unusable input returns
' without adding a criterion, which lets callers pass every search field through unchanged.
Imports GalriVik

Public Class PosUpcQueryHelper
    Inherits BaseQueryHelper
    Public Sub New()
        ' Results default to sorting by UPC_ID.
        OrderBy = "UPC_ID"
    End Sub

#Region "Columns"

#Region "UPC_ID Column"

    ''' <summary>
    ''' Drops Nothing, blank, non-numeric and zero input: "0" is discarded, while "4501" is passed
    ''' as the Decimal 4501. The OrElse order keeps Trim away from Nothing and keeps CDbl away from
    ''' text that IsNumeric rejected.
    ''' </summary>
    Public Sub SetWhere_UPC_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_ID", CDec(value), DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Accepts zero and hands over the original string rather than a converted Decimal.
    ''' </summary>
    Public Sub SetWhere_UPC_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_ID", value, DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Always adds the criterion, since there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_UPC_ID_IsNull()
        m_DataQuery.AddCriteria("UPC_ID", String.Empty, DataqueryOps.IsNull)
    End Sub

#End Region
#Region "UPC_CD Column"

    ''' <summary>
    ''' The trimmed copy is used only for the blank check, so leading and trailing spaces reach
    ''' AddCriteria unchanged.
    ''' </summary>
    Public Sub SetWhere_UPC_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_UPC_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_UPC_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_UPC_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_UPC_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' Differs from the plain Equals call only by the trailing True.
        m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes are tested in order: "C", then "E" or empty, then "SW", "EW" and "ENC". An
    ''' empty or Nothing option takes the "E" branch, since VB string comparison treats Nothing as
    ''' empty. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_CD", value, DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_UPC_CD_IsNull()
        m_DataQuery.AddCriteria("UPC_CD", String.Empty, DataqueryOps.IsNull)
    End Sub

#End Region
#Region "STUFF_WE_SELL_ID Column"

    ''' <summary>
    ''' Same numeric rules as UPC_ID, so a zero id cannot be matched through this equality method.
    ''' </summary>
    Public Sub SetWhere_STUFF_WE_SELL_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", CDec(value), DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Zero passes here; only Nothing, blank and non-numeric text are dropped.
    ''' </summary>
    Public Sub SetWhere_STUFF_WE_SELL_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", value, DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_STUFF_WE_SELL_ID_IsNull()
        m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", String.Empty, DataqueryOps.IsNull)
    End Sub

#End Region
#Region "ACTIV_YN Column"

    ''' <summary>
    ''' Nothing restricts the value to particular letters; any nonblank text is added as given.
    ''' </summary>
    Public Sub SetWhere_ACTIV_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_ACTIV_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_ACTIV_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_ACTIV_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_ACTIV_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Works like SetWhere_UPC_CD: ("y", "ENC") adds an equality with the trailing True, and ("Y",
    ''' "C") adds a Contains.
    ''' </summary>
    Public Sub SetWhere_ACTIV_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_ACTIV_YN_IsNull()
        m_DataQuery.AddCriteria("ACTIV_YN", String.Empty, DataqueryOps.IsNull)
    End Sub

#End Region
#Region "CHANGE_DT Column"

    ''' <summary>
    ''' IsDate rejects invalid dates before CDate can throw, and the equality is added with no
    ''' truncation flag.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("CHANGE_DT", CDate(value), DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_CHANGE_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank StartValue adds nothing. Two valid dates give a Between criterion. A valid start
    ''' with a missing or unparseable end gives an equality on the start alone. An invalid start
    ''' adds nothing, whatever EndValue holds.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "CHANGE_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "CHANGE_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
            End With
        End If
    End Sub
    ''' <summary>
    ''' Equivalent to the range method given only a start date with truncation on.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        With m_DataQuery.NewQueryCriteria
            .colname = "CHANGE_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
        End With
    End Sub
    ''' <summary>
    ''' A Date argument needs no parsing, so this always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("CHANGE_DT", value, DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_CHANGE_DT_IsNull()
        m_DataQuery.AddCriteria("CHANGE_DT", String.Empty, DataqueryOps.IsNull)
    End Sub

#End Region

#End Region

End Class
