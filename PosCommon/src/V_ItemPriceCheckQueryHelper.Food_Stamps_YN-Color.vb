' Adds filter conditions to the query object held in m_DataQuery, with one public setter per
' column and comparison for the Food_Stamps_YN, Rain_Check_YN, Creat_BY, Creat_DT, Mod_BY, Mod_DT,
' Activ_YN, UPC_TX and Color columns. Text setters screen out Nothing and blank input, then pass
' the column name, the value, a type tag of "String" or "DateTime" and a DataqueryOps operator to
' AddCriteria. The IN-list, range and date-truncation setters do not call AddCriteria. Instead
' they take a criteria object from NewQueryCriteria and fill in its fields directly. No setter
' here runs the query; each call only adds conditions to the shared query object, so callers make
' all their setter calls before the query is used.
Imports System.Data.SqlClient

Imports GalriVik

Partial Public Class V_ItemPriceCheckQueryHelper
    Inherits BaseQueryHelper


#Region " Class Method Calls "
    'Collapse All [Ctrl-M, L]    Expand All [Ctrl-M, K]
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        ' A value of only spaces, such as "   ", fails the Trim check and adds nothing. A padded
        ' value such as " Y " passes and is sent untrimmed, so the criterion carries the spaces.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' The trailing True argument appears on the EndsWith, StartsWith, Contains and
            ' EqualsNoCase calls but not on plain Equals, so it is the only thing in the call that
            ' separates those variants.
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the plain Equals setters; the only difference in the call
    ''' is the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on an option code: "C" gives contains, "E" or empty gives plain _Equals, "SW"
    ''' gives startswith, "EW" gives endswith, and "ENC" gives _Equals with the True flag. The value
    ''' is checked first, so a blank value adds nothing whatever the option. The codes are tested in
    ''' this order and the first match wins. Any other code, for example "X", adds no criterion and
    ''' raises no error.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws at values.Count, and an empty list leaves the query unchanged. The
    ''' list is assigned as given, with no trimming and no removal of blank or duplicate entries.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' This setter fills in the object returned by NewQueryCriteria rather than calling
            ' AddCriteria. Column, operator and list are set on it one by one.
            Dim pIn As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            pIn.colname = "Food_Stamps_YN"
            pIn.op = DataqueryOps.InQuery
            pIn.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Nothing is read from the caller, so unlike the text setters there is no guard, and each call
    ''' always adds a criterion. String.Empty only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' This is the same call that the "E" option of SetWhere_Rain_Check_YN makes, with no trailing
    ''' True argument.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option table as SetWhere_Food_Stamps_YN; only the column name differs. For
    ''' example, ("N", "SW") adds a startswith criterion on Rain_Check_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Produces one InQuery criterion holding every list entry. For example, a list of "Y" and "N"
    ''' gives a single criterion, where the single-value setters would need two calls.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim pIn As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            pIn.colname = "Rain_Check_YN"
            pIn.op = DataqueryOps.InQuery
            pIn.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Rain_Check_YN_IsNotNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Creat_BY setters repeat the flag-column pattern with only the column name changed, so a
    ''' change to that pattern has to be made in every column's copy.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For this column, "E" yields the same criterion as SetWhere_Creat_BY_Equals, and "ENC" the
    ''' same as SetWhere_Creat_BY_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list construction as the other columns. A Nothing list throws, and an empty one adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim pIn As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            pIn.colname = "Creat_BY"
            pIn.op = DataqueryOps.InQuery
            pIn.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the IsNull criterion, with String.Empty as the value argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Date setters add IsDate to the guard and convert with CDate, so the value goes out as a
    ''' DateTime under the "DateTime" tag. Text that IsDate rejects adds nothing instead of raising,
    ''' and parsing follows the current culture's date format.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument overload passes True for TruncDateField, so callers get TruncDate set
    ''' unless they use the three-argument form.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The start value decides whether anything is added: a blank or Nothing start adds nothing,
    ''' even when EndValue is a valid date. When both parse, the criterion is a between on value and
    ''' Endvalue. When only the start parses, it falls back to an equality on the start.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' The bounds are used as given. No check orders them, so a start later than the end is
            ' passed through unchanged.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim s1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                s1.colname = "Creat_DT"
                s1.value = CDate(StartValue)
                s1.Endvalue = CDate(EndValue)
                s1.op = DataqueryOps.between
                s1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim s1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                s1.colname = "Creat_DT"
                s1.value = CDate(StartValue)
                s1.op = DataqueryOps._Equals
                s1.TruncDate = TruncDateField
                s1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' TruncDate is always True here, so this matches calling the Range overload with this value as
    ''' the start and no usable end date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim pEq As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            pEq.colname = "Creat_DT"
            pEq.value = CDate(value)
            pEq.op = DataqueryOps._Equals
            pEq.TruncDate = True
            pEq.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than text, so there is no IsDate guard. Any DateTime, including the
    ''' type's default value, is added as given.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Has the same unguarded DateTime input as the GreaterThan setter but uses the LessThan
    ''' operator. Pairing the two gives a range without TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Keeps the "DateTime" tag even though the value argument is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Mod_BY setters mirror the Creat_BY set against the Mod_BY column.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option table as the other text columns. A Nothing option behaves like "E", and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list construction as the other columns, applied to Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim pIn As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            pIn.colname = "Mod_BY"
            pIn.op = DataqueryOps.InQuery
            pIn.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' AndAlso short-circuits, so CDate runs only after IsDate has accepted the text. Without
        ' that, CDate would throw on input such as "abc".
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Range for Mod_DT. A Nothing EndValue is accepted and routes to the
    ''' equality branch, because IsDate(Nothing) is False.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim s1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                s1.colname = "Mod_DT"
                s1.value = CDate(StartValue)
                s1.Endvalue = CDate(EndValue)
                s1.op = DataqueryOps.between
                s1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim s1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                s1.colname = "Mod_DT"
                s1.value = CDate(StartValue)
                s1.op = DataqueryOps._Equals
                s1.TruncDate = TruncDateField
                s1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, unlike the three-argument Range overload, where the caller chooses.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim pEq As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            pEq.colname = "Mod_DT"
            pEq.value = CDate(value)
            pEq.op = DataqueryOps._Equals
            pEq.TruncDate = True
            pEq.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation; the given DateTime is added directly with the GreaterThan operator.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Like the other IsNull setters, it needs no input and adds a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Activ_YN setters repeat the text-column pattern for the Activ_YN column.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For example, ("Y", "") takes the "E" branch and adds _Equals without the True flag. ("Y",
    ''' "ENC") adds it with the flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list construction; the list is handed over without filtering.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim pIn As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            pIn.colname = "Activ_YN"
            pIn.op = DataqueryOps.InQuery
            pIn.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC_TX is treated as text with the "String" tag, so the value is sent exactly as typed,
    ''' leading zeros included.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on UPC_TX works on the characters of the stored text, so a fragment such as "123"
    ''' is a valid filter value.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option dispatch as the other text columns. A blank value is rejected before
    ''' the option is read.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one InQuery criterion for several UPC_TX values at once.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim pIn As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            pIn.colname = "UPC_TX"
            pIn.op = DataqueryOps.InQuery
            pIn.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Color setters follow the same guard and AddCriteria pattern as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Color_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Color_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Startswith carries the trailing True flag, like the other partial-match setters.
    ''' </summary>
    Public Sub SetWhere_Color_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Color_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the _Equals operator with the True flag, the same call that the "ENC" option makes on
    ''' the other text columns.
    ''' </summary>
    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

#End Region


End Class
