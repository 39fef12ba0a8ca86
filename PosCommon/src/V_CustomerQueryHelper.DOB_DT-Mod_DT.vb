' Adds WHERE criteria for customer columns to the query object shared through m_DataQuery, which
' is also reached as DataQuery, with one public method per column and comparison. Most methods
' make one AddCriteria call that passes a column name, a value, a type tag and an operator. The
' date-truncation, range and IN-list methods instead take a criterion from NewQueryCriteria and
' set its fields directly. Inputs are screened first: null, empty or whitespace-only text and
' strings that do not parse as dates or numbers add nothing, so a caller can pass every search
' field and only the filled ones become criteria. No method here removes or replaces a criterion
' set by an earlier call.
Imports GalriVik

#Region " CLASS: V_CustomerQueryHelper  "

Partial Public Class V_CustomerQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Matches DOB_DT on its date part. The criterion returned by NewQueryCriteria is filled in
    ''' place, with no AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_DOB_DT_DateTrunc(ByVal value As String)
        ' The guard is short-circuited, so Trim never runs on Nothing. A value of spaces only is
        ' rejected before IsDate runs.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "DOB_DT"
            ' IsDate and CType both parse under the current culture, so any string that passes the
            ' guard also converts here.
            qc.value = CType(value, Date)
            qc.op = DataqueryOps._Equals
            ' TruncDate is the only setting that separates this method from the plain DateTime
            ' equality methods, which leave it unset.
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' The argument is already a Date, so there is no guard: every call adds a criterion, including
    ''' one for Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_DOB_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("DOB_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_DOB_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("DOB_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Takes no argument and adds the null test on every call.
    ''' </summary>
    Public Sub SetWhere_DOB_DT_IsNull()
        Me.m_DataQuery.AddCriteria("DOB_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_DOB_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("DOB_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace is checked on a trimmed copy, but the untrimmed value is sent. For example, " A12
    ''' " passes the guard and is compared with its spaces.
    ''' </summary>
    Public Sub SetWhere_DL_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as the last AddCriteria argument, as the StartsWith, EndsWith and EqualsNoCase
    ''' variants do. Plain Equals omits that argument.
    ''' </summary>
    Public Sub SetWhere_DL_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_DL_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_DL_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_DL_TX_Equals only by that trailing True argument.
    ''' </summary>
    Public Sub SetWhere_DL_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code to one of the single-operator methods above, for callers that hold
    ''' the comparison choice as text.
    ''' </summary>
    Public Sub SetWhere_DL_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Select Case runs the first Case that matches. A code outside C, E, SW, EW, ENC and
            ' empty, such as "X", adds no criterion.
            Select Case QueryOption
                Case "C"
                    Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Select
                ' An empty QueryOption matches here first, so it gives plain equality without the
                ' trailing True flag.
                Case "E", String.Empty
                    Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps._Equals)
                    Exit Select
                Case "SW"
                    Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Exit Select
                Case "EW"
                    Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Select
                ' Because String.Empty was already matched by the "E" case, only "ENC" reaches
                ' this branch.
                Case "ENC", String.Empty
                    Me.m_DataQuery.AddCriteria("DL_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read without a null check. An empty list adds
    ''' nothing. No DataType is set on this criterion.
    ''' </summary>
    Public Sub SetWhere_DL_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "DL_TX"
            qc.op = DataqueryOps.InQuery
            ' The list is assigned as it is; its strings are not trimmed or filtered, so blank
            ' entries become part of the IN set.
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_DL_TX_IsNull()
        Me.m_DataQuery.AddCriteria("DL_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_DL_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("DL_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compares Accept_Checks_YN as a String with the caller's exact text. The value is not limited
    ''' to Y or N here.
    ''' </summary>
    Public Sub SetWhere_Accept_Checks_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Accept_Checks_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Accept_Checks_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Accept_Checks_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as the Equals variant except for the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Accept_Checks_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Works like SetWhere_DL_TX but for Accept_Checks_YN. For example, ("Y", "SW") adds a
    ''' StartsWith criterion with the True flag, and ("Y", "") adds plain equality.
    ''' </summary>
    Public Sub SetWhere_Accept_Checks_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Select
                Case "E", String.Empty
                    Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps._Equals)
                    Exit Select
                Case "SW"
                    Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Exit Select
                Case "EW"
                    Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Select
                Case "ENC", String.Empty
                    Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Accept_Checks_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Accept_Checks_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Accept_Checks_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Accept_Checks_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accept_Checks_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Accept_Checks_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The guard tests the trimmed text, but the original value, surrounding spaces included, is
    ''' what gets compared.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are the same as in the other per-column dispatchers. An unrecognised code
    ''' leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Select
                Case "E", String.Empty
                    Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps._Equals)
                    Exit Select
                Case "SW"
                    Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Exit Select
                Case "EW"
                    Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Select
                Case "ENC", String.Empty
                    Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The IN criterion gets the caller's list directly, with no type tag.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Notes_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Notes_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Notes_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain DateTime equality without TruncDate, unlike SetWhere_Last_Sale_DT_DateTrunc. This is
    ''' the only behaviour the shown code gives the two.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Last_Sale_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set Date Range Query
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with TruncDateField set to True, so callers that do not choose get truncation.
        SetWhere_Last_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Set Date Range Query
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A range starts only from StartValue. A valid EndValue paired with an empty StartValue
        ' adds nothing.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so a missing EndValue falls through to the
            ' single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Last_Sale_DT"
                qc.value = CType(StartValue, Date)
                qc.Endvalue = CType(EndValue, Date)
                qc.op = DataqueryOps.Between
                ' The caller's TruncDateField flag is applied to both ends of the Between.
                ' DataType is not set in this branch.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Last_Sale_DT"
                qc.value = CType(StartValue, Date)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same shape as SetWhere_DOB_DT_DateTrunc, applied to Last_Sale_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Last_Sale_DT"
            qc.value = CType(value, Date)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation, because the Date argument is passed straight through.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Last_Sale_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Last_Sale_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Sale_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is treated as "no filter". For example, "0" or "0.00" adds nothing, while "12.5" adds
    ''' Balance_NR equal to Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Balance_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CType converts the validated string to Decimal before it is stored, so the criterion
            ' carries a number rather than text.
            Me.m_DataQuery.AddCriteria("Balance_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' There is no zero check here, so "0" adds a criterion. The string itself, not a converted
    ''' Decimal, is passed with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Balance_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Balance_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The numeric IN list stays as strings, and none of its entries is checked with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Balance_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Balance_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Balance_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Balance_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Balance_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Balance_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Follows the same rule as SetWhere_Balance_NR_Equals: a numeric value that equals zero is
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Credit_Limit_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Credit_Limit_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and sends the unconverted string, as the Balance_NR GreaterThan does.
    ''' </summary>
    Public Sub SetWhere_Credit_Limit_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Credit_Limit_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Count is read without a null check, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Limit_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Credit_Limit_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_Limit_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Limit_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Limit_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Credit_Limit_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact String equality on Creat_BY, passing the untrimmed input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the other text dispatchers. For example, ("adm", "C") adds a Contains
    ''' criterion with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Select
                Case "E", String.Empty
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
                    Exit Select
                Case "SW"
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Exit Select
                Case "EW"
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Select
                Case "ENC", String.Empty
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion from the caller's list. A Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime equality without truncation, so the time part of the parsed value takes part
    ''' in the match.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set Date Range Query
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with truncation on.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Set Date Range Query
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' StartValue is required. If both strings parse, the result is a Between; if only
        ' StartValue parses, it is an equality on that date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Inclusiveness of the Between and how truncation treats EndValue are left to the
            ' query object. The dates are not reordered, so the start must come first.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CType(StartValue, Date)
                qc.Endvalue = CType(EndValue, Date)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CType(StartValue, Date)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, whatever flag a range call elsewhere would choose.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CType(value, Date)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Adds the comparison for any Date passed, with no range check.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Untrimmed exact match on Mod_BY after the blank-text guard.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The only difference from SetWhere_Mod_BY_Equals is the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty option matches "E" before "ENC", and an unlisted code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Select
                Case "E", String.Empty
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
                    Exit Select
                Case "SW"
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Exit Select
                Case "EW"
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Select
                Case "ENC", String.Empty
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Counting a Nothing list throws, and an empty list leaves the query untouched.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_DT equality on the parsed date and time, without TruncDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set Date Range Query
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Hands off to the three-argument overload with TruncDateField True, as the Creat_DT and
        ' Last_Sale_DT two-argument forms do.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

End Class

#End Region 'CLASS: V_CustomerQueryHelper
