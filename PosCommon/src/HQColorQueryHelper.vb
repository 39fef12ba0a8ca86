' Turns caller-supplied filter values into criteria on the query object held by the base class,
' with one public Sub per column and comparison for Color_ID, Name_TX, Creat_DT, Creat_BY, Mod_DT,
' Mod_BY and Activ_YN. Most Subs that take a string first drop null, empty or whitespace-only
' input and then make a single AddCriteria call with the column name, a data-type name and a
' DataqueryOps operator. Number and date inputs are also checked with IsNumeric or IsDate before
' they are converted. Range, date-truncation and IN-list filters instead take a DataQueryCriteria
' from NewQueryCriteria and fill in its fields one by one. The class keeps no state of its own, so
' which Subs are called, and in what order, is up to the caller.
Imports GalriVik
Public Class HQColorQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Accepts only non-zero numeric text. In a VB string comparison Nothing and an empty string
    ''' compare equal, so both fail the first test, and blank text fails the Trim test. Non-numbers
    ''' fail IsNumeric, and a zero value such as "0" or "0.00" fails the last test. For "12" the
    ''' result is Color_ID = 12, passed as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False _
        AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' CDec cannot throw here because IsNumeric has already passed, and AndAlso stops
            ' evaluation before the numeric comparison with zero whenever an earlier test fails.
            Me.m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals filter, zero is allowed here, so "0" adds Color_ID &gt; 0. The unconverted
    ''' string is passed as the value together with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False _
        AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing, while a Nothing list throws at values.Count. The criterion is
    ''' built through the object that NewQueryCriteria returns, reached through the DataQuery
    ''' property rather than the m_DataQuery field that the other Subs use.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim dq As GalriVik.DataQueryCriteria
        dq = Me.DataQuery.NewQueryCriteria()
        dq.colname = "Color_ID"
        dq.op = DataqueryOps.InQuery
        dq.StaticInValues = values
    End Sub
    ''' <summary>
    ''' The null tests need no input, so an empty string fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Color_ID", "", "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Color_ID", "", "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The value is passed on untrimmed, because Trim only serves to reject blank input. This means
    ''' " red " is sent with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase each pass True as a fifth argument to
    ''' AddCriteria, which the plain Equals filter leaves out.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This differs from SetWhere_Name_TX_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" for contains, "E" or empty for an exact match,
    ''' "SW" for starts-with, "EW" for ends-with and "ENC" for equals with the True flag. The tests
    ''' run in this order and the first match exits the Sub. A Nothing code compares equal to
    ''' String.Empty and so gets the exact match. Any other code, such as "X", adds no criterion,
    ''' and a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                Exit Sub
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Exit Sub
            End If
            If QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same shape as the Color_ID list filter: it returns early on an empty list and throws on a
    ''' Nothing list.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim dq As GalriVik.DataQueryCriteria
        dq = Me.DataQuery.NewQueryCriteria()
        dq.colname = "Name_TX"
        dq.op = DataqueryOps.InQuery
        dq.StaticInValues = values
    End Sub
    ''' <summary>
    ''' The null tests for Name_TX do not depend on any value and are added on every call.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' IsDate guards CDate, so a string that is not a date is dropped silently instead of raising a
    ''' cast error. The parsing follows VB's CDate rules for the current culture.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False _
        AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form sets TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String,
                                           EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue decides whether anything is added, so a blank start adds nothing even when
    ''' EndValue is a valid date. When both values are dates the criterion is BETWEEN start and end.
    ''' When only the start is a date (the end is blank, Nothing or unparseable) the Sub falls back
    ''' to an equality on the start value. A start that is not a date adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String,
                                           EndValue As String,
                                           TruncDateField As Boolean)
        If StartValue <> Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim()) = False Then
            ' Each CDate below comes after an IsDate check on the same string, so neither
            ' conversion can throw.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dq As DataQueryCriteria
                ' The criterion is filled in through the object that NewQueryCriteria returns, and
                ' no AddCriteria call follows.
                dq = Me.m_DataQuery.NewQueryCriteria()
                dq.colname = "Creat_DT"
                dq.value = CDate(StartValue)
                dq.Endvalue = CDate(EndValue)
                dq.op = DataqueryOps.BETWEEN
                dq.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dq As DataQueryCriteria
                dq = Me.m_DataQuery.NewQueryCriteria()
                dq.colname = "Creat_DT"
                dq.value = CDate(StartValue)
                dq.op = DataqueryOps._Equals
                dq.TruncDate = TruncDateField
                dq.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same equality as the fallback in the range Sub, except that TruncDate is always True and the
    ''' caller cannot turn it off.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False _
        AndAlso IsDate(value) Then
            Dim dq As DataQueryCriteria
            dq = Me.m_DataQuery.NewQueryCriteria()
            dq.colname = "Creat_DT"
            dq.value = CDate(value)
            dq.op = DataqueryOps._Equals
            dq.TruncDate = True
            dq.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, so no parsing or blank check is done. Date is a value type, so passing Nothing
    ''' sends its default value and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' As with GreaterThan, every call adds a criterion, because no input here can be rejected.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Applies the same blank guard and operator choices as the Name_TX filters to the Creat_BY
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes, test order and fall-through behaviour as SetWhere_Name_TX. An
    ''' unknown code or blank value adds nothing, and an empty or Nothing code gives an exact match.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                Exit Sub
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                Exit Sub
            End If
            If QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns early on an empty list and throws on a Nothing list, like the other IN-list filters.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim dq As GalriVik.DataQueryCriteria
        dq = Me.DataQuery.NewQueryCriteria()
        dq.colname = "Creat_BY"
        dq.op = DataqueryOps.InQuery
        dq.StaticInValues = values
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Equals for Mod_DT: input that fails IsDate is ignored rather than
    ''' causing an error.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False _
        AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, the same as the Creat_DT range overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String,
                                           EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the same rules as the Creat_DT range. A blank start adds nothing, two dates give
    ''' BETWEEN, and a start that is a date with an end that is not gives an equality on the start
    ''' alone.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String,
                                           EndValue As String,
                                           TruncDateField As Boolean)
        If StartValue <> Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim()) = False Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dq As DataQueryCriteria
                dq = Me.m_DataQuery.NewQueryCriteria()
                dq.colname = "Mod_DT"
                dq.value = CDate(StartValue)
                dq.Endvalue = CDate(EndValue)
                dq.op = DataqueryOps.BETWEEN
                dq.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dq As DataQueryCriteria
                dq = Me.m_DataQuery.NewQueryCriteria()
                dq.colname = "Mod_DT"
                dq.value = CDate(StartValue)
                dq.op = DataqueryOps._Equals
                dq.TruncDate = TruncDateField
                dq.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is always set here, unlike the range Sub, where the caller chooses it.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False _
        AndAlso IsDate(value) Then
            Dim dq As DataQueryCriteria
            dq = Me.m_DataQuery.NewQueryCriteria()
            dq.colname = "Mod_DT"
            dq.value = CDate(value)
            dq.op = DataqueryOps._Equals
            dq.TruncDate = True
            dq.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' No validation is done: any Date, including the type's default value, adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Mod_BY filters repeat the Creat_BY set column for column, with the same guards and the
    ''' same True flag on the non-exact operators.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code dispatch as SetWhere_Name_TX, in which the first matching code wins and
    ''' unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                Exit Sub
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                Exit Sub
            End If
            If QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empty lists add nothing, and the criterion is built through the DataQuery property.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim dq As GalriVik.DataQueryCriteria
        dq = Me.DataQuery.NewQueryCriteria()
        dq.colname = "Mod_BY"
        dq.op = DataqueryOps.InQuery
        dq.StaticInValues = values
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is filtered as free text like the other String columns, and nothing restricts the
    ''' input to particular characters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes and order as the other dispatch Subs, so an empty or Nothing code
    ''' gives an exact match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value <> Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                Exit Sub
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                Exit Sub
            End If
            If QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list returns early and a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Exit Sub
        Dim dq As GalriVik.DataQueryCriteria
        dq = Me.DataQuery.NewQueryCriteria()
        dq.colname = "Activ_YN"
        dq.op = DataqueryOps.InQuery
        dq.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Like every null test in this class, it adds its criterion unconditionally and leaves an
    ''' empty string in the value slot.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNotNull)
    End Sub
End Class
