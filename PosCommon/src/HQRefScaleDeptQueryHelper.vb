' Builds the search filter for a record set with an ID, a name, creation and modification dates
' and users, and two flag columns. Each SetWhere method checks its input and then asks the
' inherited query object for at most one condition on one column. Callers may call any number of
' these methods before the query runs. The methods keep no state between calls, so each call only
' adds to what earlier calls added. Nothing, blank, non-numeric or non-date text makes a method
' return without touching the query, so an unfilled search field simply drops out of the filter.
Imports GalriVik

''' <summary>
''' The class declares no fields of its own. Every method writes into the query reached through
''' m_DataQuery or MyBase.DataQuery, so one helper instance gathers the whole filter for one query.
''' </summary>
Public Class HQRefScaleDeptQueryHelper
    Inherits BaseQueryHelper
    Public Sub SetWhere_Ref_Scale_Dept_ID_Equals(value As String)
        ' Whitespace-only text counts as empty. The untrimmed value is what gets tested and
        ' converted, so " 12 " still passes IsNumeric and becomes 12.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Zero is rejected along with non-numeric text: "0" and "0.00" add nothing, while "12"
        ' becomes the Decimal 12 for an equality test. CDbl is used only for the zero check; CDec
        ' produces the value that is stored.
        If (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Ref_Scale_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
            Exit Sub
        End If
    End Sub

    Public Sub SetWhere_Ref_Scale_Dept_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Unlike the equality method, zero is accepted here. The original string, not a converted
        ' Decimal, is passed with the "Decimal" type name, so "0" asks for Ref_Scale_Dept_ID > 0.
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Scale_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SetWhere_Ref_Scale_Dept_ID_IN_List(values As List(Of String))
        ' values must not be Nothing, because Count is read before any other check. An empty list
        ' adds no criterion, which leaves the column unfiltered instead of matching no rows.
        If values.Count > 0 Then
            ' The criterion comes from NewQueryCriteria and is filled in property by property.
            ' Unlike the AddCriteria calls, no data type name is set here.
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.[NewQueryCriteria]()
            criteria.colname = "Ref_Scale_Dept_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SetWhere_Ref_Scale_Dept_ID_IsNull()

        ' This runs on every call with no input check; a null test has no operand, so nothing from
        ' the caller goes into the value argument.
        m_DataQuery.AddCriteria("Ref_Scale_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Scale_Dept_ID_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Scale_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    'Field:  StringName_TX
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Plain exact match with no fifth argument, the same call that the "E" code of
        ' SetWhere_Name_TX makes. The value goes in untrimmed, so any surrounding spaces stay part
        ' of the search text.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
        ' argument. Only the plain Equals call leaves it out.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Same operator as SetWhere_Name_TX_Equals; the only difference is the extra True
        ' argument. This matches the "ENC" code of SetWhere_Name_TX.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short text code, so a caller can pass its match mode as data:
    ''' "C" contains, "E" equals, "SW" starts with, "EW" ends with, "ENC" equals with the True flag.
    ''' Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' For example, value "ab" with code "SW" fails the first two tests and adds Name_TX
            ' StartsWith "ab" with the True flag.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        ' Same list handling as the ID list method; the strings go into StaticInValues as given,
        ' with no trimming or blank check on the items.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.[NewQueryCriteria]()
            criteria.colname = "Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    'Field:  DateTimeCreat_DT
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        ' Text that IsDate rejects returns quietly. Accepted text is converted by CDate under the
        ' current culture, so the same string can mean different days where date formats differ.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsDate(value) Then
            ' This compares the full DateTime, time of day included. SetWhere_Creat_DT_DateTrunc
            ' is the variant that sets TruncDate.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        ' The two-argument form always passes True for TruncDateField.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Only the start value is checked for blankness. EndValue may be Nothing or blank; IsDate
        ' then returns False for it and the second branch is taken.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub
        ' When both ends parse, one Between criterion from start to end is built. With the
        ' two-argument overload, TruncDate on that criterion is True.
        If IsDate(StartValue) _
      AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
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
    ''' Same input rules as SetWhere_Creat_DT_Equals. TruncDate is a property of the criterion
    ''' object, so this method fills one in directly instead of calling AddCriteria, and sets it to
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The parameter is already a Date, so there is no parsing or empty check. Any Date passed in
    ''' becomes a criterion, including the type's default value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than on the full DateTime, without TruncDate. Calling this together with
    ''' SetWhere_Creat_DT_GreaterThan gives an open interval.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()

        ' Takes no input and adds the test unconditionally, just like the matching IsNotNull
        ' method below.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    'Field:  StringCreat_BY
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' The Creat_BY methods repeat the Name_TX pattern: blank text is skipped, and only plain
        ' Equals omits the True flag.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_Name_TX, applied to Creat_BY. For example, "C" with "adm" adds
    ''' Creat_BY Contains "adm", while an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list returns without creating a criterion; a Nothing list fails at the Count check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.[NewQueryCriteria]()
            criteria.colname = "Creat_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    'Field:  DateTimeMod_DT
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        ' Mirrors SetWhere_Creat_DT_Equals for Mod_DT. Culture-dependent CDate parsing applies
        ' here as well.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three outcomes as the Creat_DT range: Between when both ends parse, equality on the
    ''' start when only the start parses, and nothing when the start is blank or unparseable.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub
        If IsDate(StartValue) _
      AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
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
    ''' Equality on Mod_DT with TruncDate forced to True, whatever time of day the text carries.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' No validation, since the argument is already a Date; the comparison is strict and does not
    ''' truncate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    'Field:  StringMod_BY
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        ' Mod_BY methods follow the same string pattern as Creat_BY; the text is passed untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same dispatch as SetWhere_Name_TX. For example, an empty QueryOption with "jo" adds an exact
    ''' Mod_BY equals "jo" without the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The caller's list is assigned to StaticInValues as it is; an empty list adds no condition.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.[NewQueryCriteria]()
            criteria.colname = "Mod_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    'Field:  StringActiv_YN
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        ' Activ_YN gets the full string operator set. Nothing restricts the value to particular
        ' letters, and any non-blank text is accepted.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_Name_TX. For example, code "ENC" with "y" adds Activ_YN equals
    ''' "y" with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lets a caller match several flag values at once; an empty list leaves the column unfiltered.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.[NewQueryCriteria]()
            criteria.colname = "Activ_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    'Field:  StringDefault_YN
    Public Sub SetWhere_Default_YN_Equals(value As String)
        ' Default_YN uses the same untrimmed, blank-skipping string pattern as the other text
        ' columns.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Default_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Default_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Default_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Default_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns. A code outside "C", "E", "SW", "EW" and "ENC",
    ''' other than empty or Nothing, leaves Default_YN unfiltered.
    ''' </summary>
    Public Sub SetWhere_Default_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same list rules: the list must not be Nothing, and an empty list returns before any
    ''' criterion is made.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.[NewQueryCriteria]()
            criteria.colname = "Default_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        Else
            Exit Sub
        End If
    End Sub
    Public Sub SetWhere_Default_YN_IsNull()

        ' Unconditional null test on Default_YN, with no value from the caller.
        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Default_YN_IsNotNull()

        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


End Class
