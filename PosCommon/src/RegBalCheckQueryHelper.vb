' Turns loosely typed filter input, mostly raw strings, into criteria on the inherited query for
' the Reg_Bal_Check_ID, Reg_Bal_ID, Check_Amnt_NR, Creat_DT, Creat_BY, Mod_DT and Mod_BY columns.
' Each column gets the same family of methods. Simple comparisons go through AddCriteria with a
' column name, value, type label and operator. Ranges, date truncation and IN lists instead set
' fields on an object obtained from NewQueryCriteria. Most string-taking methods first check for
' Nothing, blank text and numeric or date parsability, and add nothing when a check fails, so
' callers can pass raw form fields without validating them first.
Imports GalriVik

''' <summary>
''' Holds no state of its own; every method works on the query exposed by BaseQueryHelper.
''' </summary>
Public Class RegBalCheckQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The text must pass IsNumeric and be non-zero as a Double, so "0" or "0.00" adds no
    ''' criterion. "15" passes and is stored as Decimal 15 with the "Decimal" type label.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Check_ID_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_Check_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here, so "0" adds a GreaterThan criterion. The
    ''' value is handed over as the original string rather than as a converted Decimal.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Check_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Check_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read without a check; an empty list sets
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Check_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' No value or DataType is set on this criterion; the IN values are carried only in
            ' StaticInValues.
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Reg_Bal_Check_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input is checked, and String.Empty is passed as the value argument alongside the IsNull
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Check_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Check_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Bal_Check_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Check_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as the Reg_Bal_Check_ID Equals method: blank, non-numeric or zero input adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted and the original string is passed, as with the other GreaterThan methods.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Reg_Bal_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Bal_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' An amount of exactly zero cannot be matched through this method, because zero is treated
    ''' like empty input. SetWhere_Check_Amnt_NR_IsNull covers null amounts but not zero ones.
    ''' </summary>
    Public Sub SetWhere_Check_Amnt_NR_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Check_Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Since "0" passes the checks, this can select every amount above zero.
    ''' </summary>
    Public Sub SetWhere_Check_Amnt_NR_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Check_Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Check_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Check_Amnt_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Check_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Check_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Check_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Check_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Compares against the full DateTime from CDate, so a date-only string parses to midnight. No
    ''' TruncDate flag is set here, unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' There are four outcomes. A blank or Nothing start adds nothing. Two parsable dates give a
    ''' Between criterion. A parsable start with a missing or unparsable end gives an Equals
    ''' criterion on the start alone. An unparsable start adds nothing. DataType is set only in the
    ''' single-date branch.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' EndValue is not checked for Nothing, but IsDate(Nothing) returns False, so a missing
            ' end falls through to the ElseIf branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                cr.colname = "Creat_DT"
                cr.value = CDate(StartValue)
                cr.op = DataqueryOps._Equals
                cr.TruncDate = TruncDateField
                cr.DataType = "DateTime"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Creat_DT_Equals by setting TruncDate to True on a criterion from
    ''' NewQueryCriteria, instead of calling AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            crit.colname = "Creat_DT"
            crit.value = CDate(value)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date directly with no validation, so even the default Date value is added as a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Only Nothing and blank input are rejected. The value is passed untrimmed, so " abc " is sent
    ''' with its spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria,
    ''' which plain Equals omits.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The only difference from SetWhere_Creat_BY_Equals is the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The first matching branch wins, so "" takes the "E" branch. An unrecognised code such as "X"
    ''' adds nothing. "ENC" matches the EqualsNoCase call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        ' C = Contains, E = Equals, SW = StartsWith, EW = EndsWith
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read directly; an empty list sets nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Creat_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input is checked; each call adds another IsNull criterion on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as the Creat_DT Equals method: the full parsed DateTime is used, with no
    ''' truncation flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, matching the Creat_DT overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same four outcomes as the Creat_DT range. A Nothing or unparsable EndValue degrades to an
    ''' Equals criterion on StartValue.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                cr.colname = "Mod_DT"
                cr.value = CDate(StartValue)
                cr.op = DataqueryOps._Equals
                cr.TruncDate = TruncDateField
                cr.DataType = "DateTime"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets TruncDate to True on a NewQueryCriteria object instead of going through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim crit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            crit.colname = "Mod_DT"
            crit.value = CDate(value)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Pairing this with SetWhere_Mod_DT_LessThan gives an open-ended range without the TruncDate
    ''' handling of the Range methods.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' No input is checked; String.Empty is passed as the value argument.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Rejects only Nothing and blank text, and passes the value untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Mod_BY_Equals except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch follows the Creat_BY version: "" takes the "E" branch first, and unknown codes add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        ' C = Contains, E = Equals, SW = StartsWith, EW = EndsWith
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing; only a non-empty list leads to a criterion being set up.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Mod_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' No input is checked; String.Empty is passed with the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
