' Adds filter criteria, one column and one comparison per method, to the query object m_DataQuery
' inherited from BaseQueryHelper. Callers call any number of SetWhere methods before the query
' runs, and each call adds at most one criterion. Nothing here removes or replaces earlier ones.
' Methods that take a string skip null, blank or unparsable input without raising an error, so an
' empty search field leaves the query unconstrained. Numeric columns go to the query tagged
' "Decimal", text columns "String" and dates "DateTime". Date ranges and day-truncated matches are
' built field by field through NewQueryCriteria.
Option Explicit On
Imports GalriVik

''' <summary>
''' The columns covered are appointment resource IDs, the resource name, the color ID, one custom
''' text field, the audit stamps for creation and modification, and the active flag.
''' </summary>
Public Class AppointmentResourceQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Zero is treated as "no filter", like blank or non-numeric text: "0" or "0.00" adds nothing.
    ''' Any other number is converted with CDec, so the criterion carries a Decimal rather than the
    ''' caller's string.
    ''' </summary>
    Public Sub SetWhere_Appointment_Resources_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Appointment_Resources_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so "0" adds an Appointment_Resources_ID &gt; 0 criterion. The value
    ''' is handed over as the caller's original string, still tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Appointment_Resources_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Appointment_Resources_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so each call adds a criterion. String.Empty only fills the value slot for
    ''' the null test.
    ''' </summary>
    Public Sub SetWhere_Appointment_Resources_ID_IsNull()
        m_DataQuery.AddCriteria("Appointment_Resources_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same guard as the Appointment_Resources_ID equality: null, blank, non-numeric or zero input
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Resource_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Resource_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' As with the other GreaterThan on an ID, zero passes the guard and the raw string is passed
    ''' on.
    ''' </summary>
    Public Sub SetWhere_Resource_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Resource_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Resource_ID_IsNull()
        m_DataQuery.AddCriteria("Resource_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Only null or whitespace-only input is rejected. The value itself is passed untrimmed, so "
    ''' abc " is compared with its surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Resource_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria.
    ''' That flag is the only difference between EqualsNoCase and the plain Equals above.
    ''' </summary>
    Public Sub SetWhere_Resource_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Resource_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Resource_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Resource_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code. "C" means contains, "SW" starts with, "EW" ends with
    ''' and "ENC" is equals with the True flag. "E" or an empty code gives plain equals. A Nothing
    ''' code compares equal to String.Empty under VB string rules, so it also takes the plain equals
    ''' branch. The codes are case-sensitive: "c" or any unknown code adds no criterion at all.
    ''' </summary>
    Public Sub SetWhere_Resource_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Resource_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Resource_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Resource_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Color_ID follows the same numeric rules as the ID columns above. Zero or non-numeric input
    ''' is ignored for equality.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and forwards the original string, matching the other numeric GreaterThan
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' CustomField1_TX uses the same text pattern as Resource_Name_TX: null or whitespace-only
    ''' input is skipped, and other input goes through untrimmed.
    ''' </summary>
    Public Sub SetWhere_CustomField1_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_CustomField1_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_CustomField1_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_CustomField1_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_CustomField1_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch is identical to SetWhere_Resource_Name_TX. "E", empty or Nothing gives plain
    ''' equals, and an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_CustomField1_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_CustomField1_TX_IsNull()
        m_DataQuery.AddCriteria("CustomField1_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsDate guards the CDate conversion, so unparsable text is skipped rather than throwing.
    ''' Parsing follows the current culture. A date written without a time converts to midnight, so
    ''' this compares against that exact instant. SetWhere_Mod_DT_DateTrunc adds the same comparison
    ''' with TruncDate set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A null or blank StartValue adds nothing, even when EndValue is a valid date. If both parse,
    ''' a Between criterion is added with StartValue as value and EndValue as Endvalue, in the order
    ''' given; the ends are not checked or swapped. If only StartValue parses, including when
    ''' EndValue is Nothing or blank, the method falls back to an equality on the start date. In
    ''' both branches TruncDateField is carried into the criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not (String.IsNullOrEmpty(StartValue.Trim)) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is filled in field by field through NewQueryCriteria so that
                ' Endvalue and TruncDate can be set. None of the AddCriteria calls in this class
                ' pass those two fields.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same equality as SetWhere_Mod_DT_Equals, but TruncDate is always set to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, so no parsing or blank check happens. Each call adds a criterion, even for
    ''' a default DateTime value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Like the GreaterThan above, this adds the criterion without any guard.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_BY gets the same set of text comparisons as the other string columns, with the same null
    ''' and whitespace guard.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code dispatch as the other text columns. "E", empty or Nothing gives plain equals, and
    ''' unknown or lower-case codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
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

    ''' <summary>
    ''' Creat_BY mirrors Mod_BY exactly, differing only in the column name passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code-driven dispatch as SetWhere_Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same parse-then-compare rule as SetWhere_Mod_DT_Equals, applied to the creation timestamp.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the Mod_DT range does.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branches as the Mod_DT range: both dates valid gives Between, only the start valid
    ''' gives equality, and a blank start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not (String.IsNullOrEmpty(StartValue.Trim)) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forces TruncDate to True on an equality against Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unvalidated DateTime comparison, the same as the Mod_DT GreaterThan and LessThan pair.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted; values are not limited to a particular set such as Y or N.
    ''' The comparison is whatever the query layer does for a "String" equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code dispatch as the other text columns, so an empty or Nothing code yields
    ''' plain equals on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like every IsNull method here, this takes no input and always adds its criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
