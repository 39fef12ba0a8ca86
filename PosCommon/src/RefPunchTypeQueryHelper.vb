' Builds filter criteria for a query over a punch-type reference table. Each public method adds at
' most one condition on one column to the inherited m_DataQuery. Text columns get equals,
' contains, starts-with, ends-with, flagged equality and null checks, plus a dispatcher that picks
' one of these from a short option code. Date columns get exact, ranged, truncated and
' greater/less filters, and the accounting item id gets numeric equality and greater-than. Value
' filters silently skip null, blank, whitespace-only or unparseable input, so callers can pass raw
' form fields unchanged. Criteria accumulate across calls on the same instance, and rows sort by
' Name_TX unless OrderBy is reassigned.
Imports GalriVik

Public Class RefPunchTypeQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Sets the inherited sort column so a fresh helper orders by name; a caller that assigns
    ''' OrderBy after construction replaces this default.
    ''' </summary>
    Sub New()
        OrderBy = "Name_TX"
    End Sub

    'SetWhere_Ref_Punch_Type_CD functions---------------------------------------------

    Public Sub SetWhere_Ref_Punch_Type_CD_Equals(value As String)
        ' Whitespace-only input counts as absent and adds nothing, but a non-blank value is passed
        ' untrimmed, so "  P1 " is matched with its surrounding spaces intact.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' No trailing flag is passed here; that True flag is the only thing separating this
            ' call from the one in EqualsNoCase below.
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains, StartsWith and EndsWith all pass the same trailing True flag that
            ' EqualsNoCase uses, so the pattern filters share that treatment while plain Equals
            ' does not.
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption: "C" is contains, "SW" starts-with, "EW" ends-with, "ENC" flagged
    ''' equality, and "E", empty or Nothing plain equality, since VB's = treats Nothing as equal to
    ''' String.Empty. Any other code, such as "Q", falls through every branch and adds no criterion,
    ''' so an unknown option never narrows the query.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and adds the criterion on every call, because there is nothing to validate;
    ''' unlike the value filters it cannot be skipped by blank input.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '-----------------------------------------------------------------------------------------------

    'SetWhere_Name_TX functions---------------------------------------------

    Public Sub SetWhere_Name_TX_Equals(value As String)
        ' Name_TX filters follow the same rules as the code column above: null or whitespace-only
        ' input adds nothing, and the value is passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as SetWhere_Ref_Punch_Type_CD: ("Bre", "SW") adds a starts-with filter on
    ''' Name_TX, ("Bre", "") adds plain equality, and ("Bre", "Q") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unconditional, like the other null checks; useful for finding rows with no name, which the
    ''' value filters cannot express since they ignore blank input.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '-----------------------------------------------------------------------------------------------

    'SetWhere_Creat_DT functions---------------------------------------------

    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Text that IsDate rejects, such as "soon", is dropped without error; accepted text is
            ' converted by CDate under the current culture and boxed so AddCriteria receives a
            ' Date rather than the caller's string.
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CObj(CDate(value)), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        ' The two-argument form always asks for TruncDate, so callers wanting full timestamps must
        ' use the three-argument overload with False.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Outcomes depend on which inputs parse: a blank StartValue does nothing; if both parse, a
    ''' Between criterion runs from start to end; if only StartValue parses, for example when
    ''' EndValue is blank or "n/a", it falls back to a single-value equality on the start. The order
    ''' of the two dates is neither checked nor swapped here.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim newCriteria As DataQueryCriteria
                ' The criterion comes from m_DataQuery.NewQueryCriteria and is then filled field
                ' by field, rather than going through AddCriteria as the single-value filters do.
                newCriteria = m_DataQuery.NewQueryCriteria()
                newCriteria.colname = "Creat_DT"
                newCriteria.value = CDate(StartValue)
                newCriteria.Endvalue = CDate(EndValue)
                newCriteria.op = DataqueryOps.Between
                newCriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Reached when StartValue parses but EndValue does not; this branch also sets
                ' DataType to "DateTime" explicitly.
                Dim newCriteria As DataQueryCriteria
                newCriteria = m_DataQuery.NewQueryCriteria()
                newCriteria.colname = "Creat_DT"
                newCriteria.value = CDate(StartValue)
                newCriteria.op = DataqueryOps._Equals
                newCriteria.TruncDate = TruncDateField
                newCriteria.DataType = "DateTime"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same equality criterion as the single-date fallback of Range, but forces
    ''' TruncDate to True whatever the caller wants, whereas Creat_DT_Equals goes through
    ''' AddCriteria with no TruncDate setting at all.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then

                Dim newCriteria As DataQueryCriteria
                newCriteria = m_DataQuery.NewQueryCriteria()
                newCriteria.colname = "Creat_DT"
                newCriteria.value = CDate(value)
                newCriteria.op = DataqueryOps._Equals
                newCriteria.TruncDate = True
                newCriteria.DataType = "DateTime"

            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        ' Takes an already-typed Date, so there is no parse or blank check and every call adds a
        ' criterion; calling both GreaterThan and LessThan adds two separate conditions rather
        ' than one Between.
        m_DataQuery.AddCriteria("Creat_DT", CObj(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", CObj(value), "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' The type tag is "DateTime" here, matching the other Creat_DT filters, even though no
        ' date value is compared.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '-----------------------------------------------------------------------------------------------

    'SetWhere_Mod_DT functions---------------------------------------------

    Public Sub SetWhere_Mod_DT_Equals(value As String)
        ' Mod_DT mirrors the Creat_DT filters exactly, differing only in the column name; text
        ' IsDate rejects is ignored and accepted text is converted by CDate.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CObj(CDate(value)), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        ' Defaults TruncDateField to True, as the Creat_DT range overload does.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same outcomes as the Creat_DT range: blank start adds nothing, two valid dates give Between,
    ''' and a valid start with a blank or invalid end gives single-value equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim newCriteria As DataQueryCriteria
                newCriteria = m_DataQuery.NewQueryCriteria()
                newCriteria.colname = "Mod_DT"
                newCriteria.value = CDate(StartValue)
                newCriteria.Endvalue = CDate(EndValue)
                newCriteria.op = DataqueryOps.Between
                newCriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                Dim newCriteria As DataQueryCriteria
                newCriteria = m_DataQuery.NewQueryCriteria()
                newCriteria.colname = "Mod_DT"
                newCriteria.value = CDate(StartValue)
                newCriteria.op = DataqueryOps._Equals
                newCriteria.TruncDate = TruncDateField
                newCriteria.DataType = "DateTime"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Forces TruncDate to True on an equality criterion built directly from NewQueryCriteria,
    ''' bypassing AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then

                Dim newCriteria As DataQueryCriteria
                newCriteria = m_DataQuery.NewQueryCriteria()
                newCriteria.colname = "Mod_DT"
                newCriteria.value = CDate(value)
                newCriteria.op = DataqueryOps._Equals
                newCriteria.TruncDate = True
                newCriteria.DataType = "DateTime"

            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        ' No validation on a typed Date; each call adds one strict comparison on Mod_DT.
        m_DataQuery.AddCriteria("Mod_DT", CObj(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", CObj(value), "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '-----------------------------------------------------------------------------------------------

    'SetWhere_Creat_BY functions---------------------------------------------

    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Creat_BY filters reuse the text-column rules: whitespace-only input is skipped and
            ' non-blank values keep their spaces.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match the other text dispatchers; ("adm", "C") adds a flagged contains filter
    ''' on Creat_BY, and an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        ' Unconditional null test on Creat_BY, tagged "String".
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '-----------------------------------------------------------------------------------------------

    'SetWhere_Mod_BY functions---------------------------------------------

    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Mod_BY filters follow the same rules as Creat_BY, only the column name differs.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' "E", empty or Nothing gives plain equality on Mod_BY; "ENC" gives the flagged equality
    ''' instead.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '-----------------------------------------------------------------------------------------------

    'SetWhere_Activ_YN functions---------------------------------------------

    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Activ_YN is treated as free text like the other string columns, so every pattern
            ' operator is accepted even though the column is queried with the same helpers.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns; an unknown option code leaves Activ_YN unfiltered.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        ' Adds the null test on every call, independent of any value filter already added for
        ' Activ_YN.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '-----------------------------------------------------------------------------------------------

    'SetWhere_Accounting_Item_ID functions---------------------------------------------

    Public Sub SetWhere_Accounting_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero and non-numeric text are both ignored: "0" or "0.00" adds nothing, while
            ' "12.50" passes IsNumeric and the CDbl test, then CDec turns it into the Decimal
            ' 12.50, boxed for AddCriteria.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Accounting_Item_ID", CObj(CDec(value)), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is accepted and the text is not converted: "0" adds a greater-than
    ''' criterion carrying the original string "0" with the "Decimal" type tag.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Accounting_Item_ID_IsNull()
        ' The type tag stays "Decimal" so the null checks match the other Accounting_Item_ID
        ' filters; both null checks run without input and are never skipped.
        m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '-----------------------------------------------------------------------------------------------


End Class
