' Builds filter conditions for a query over option values. Each setter turns a caller's string,
' date or list into a condition on the query object inherited from the base class, one setter per
' column and comparison. Empty, whitespace-only, unparseable and, for some ID columns, zero inputs
' add nothing, so callers can pass raw form fields and only the filled ones narrow the result.
' Simple comparisons go through m_DataQuery.AddCriteria; IN lists, date ranges, truncated dates
' and subqueries take a criterion from NewQueryCriteria and set its fields in place. Conditions
' from successive calls build up on the shared query, and none of these setters removes an earlier
' one.
Imports GalriVik

''' <summary>
''' Holds no state of its own. Every setter writes to the query object from BaseQueryHelper, reached
''' here as m_DataQuery or DataQuery.
''' </summary>
Public Class V_OptionValueQueryHelper
    Inherits GalriVik.BaseQueryHelper


#Region "Constructors"

    ''' <summary>
    ''' Does no setup of its own, so the query object the setters write to must come ready from the
    ''' base class before any setter is called.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region  'Constructors

    ''' <summary>
    ''' ids is a comma-separated list of option value IDs. Each token is trimmed and parsed as a
    ''' Decimal, and any token that fails to parse is silently dropped. The parsed number is written
    ''' back out, so only numeric text, or NULL when no token parses, is concatenated into the SQL
    ''' string below, and NULL matches no row. For example, " 12,
    ''' x ,7.5" becomes "12,7.5".
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Tags(ids As String)
        Dim safeIds As New List(Of String)
        If ids IsNot Nothing Then
            For Each id As String In ids.Split(","c)
                Dim idValue As Decimal
                ' The Float style allows a sign, a decimal point and an exponent, so "1e2" parses
                ' to 100 and is written back as "100". Thousands separators are not accepted, but
                ' a comma never reaches here because Split has already broken the text at every
                ' comma. The invariant culture keeps the period as the decimal mark whatever the
                ' machine's locale is.
                If Decimal.TryParse(id.Trim, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, idValue) Then safeIds.Add(idValue.ToString(System.Globalization.CultureInfo.InvariantCulture))
            Next
        End If
        ' Without this placeholder an empty list would produce "in ()", which is not valid SQL.
        If safeIds.Count = 0 Then safeIds.Add("NULL")
        ' The criterion is filled in place after NewQueryCriteria returns it; no AddCriteria call
        ' follows.
        Dim crit = DataQuery.NewQueryCriteria
        crit.colname = "Options_Value_ID"
        crit.op = GalriVik.DataqueryOps.InQuery
        ' The outer select returns every active option value of any item that has at least one
        ' active option among the given ids. Naming one value of an item therefore brings back all
        ' of that item's active values. Active rows are checked at both levels, so an inactive row
        ' for a listed id does not pull its item in.
        crit.NamedSubQuery = "Select Options_Value_ID FROM [Item_Options] where Activ_YN = 'Y' and Item_ID in (Select Item_ID FROM [Item_Options] where Activ_YN = 'Y' and Options_Value_ID in (" & String.Join(",", safeIds) & "))"
    End Sub

    ''' <summary>
    ''' Restricts Options_Value_ID to the values found in Invoice_Item_Tags. The subquery is
    ''' narrowed by its own child criteria to one invoice detail line and active rows. An ID of zero
    ''' or less adds nothing, so there is no filter at all rather than an empty match.
    ''' </summary>
    Public Sub SetWhere_Value_ID_IN_InvoiceDtlID(InvoiceDtlID As Integer)
        If InvoiceDtlID > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Options_Value_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.NamedSubQuery = "Select Options_Value_ID FROM [Invoice_Item_Tags]"
            ' This is the only criterion in this class that sets a condition explicitly. The
            ' others leave DataQueryCriteriaCondition at whatever the query object gives them.
            crit.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And

            ' The child criteria are created with New and added by hand to the subquery's own
            ' list, unlike the outer criterion, which comes from NewQueryCriteria.
            Dim c2 = New GalriVik.DataQueryCriteria
            c2.colname = "Invoice_Dtl_ID"
            c2.op = GalriVik.DataqueryOps._Equals
            c2.value = InvoiceDtlID
            crit.NameSubQueryCriteria.Add(c2)

            Dim c1 = New GalriVik.DataQueryCriteria
            c1.colname = "Activ_YN"
            c1.op = GalriVik.DataqueryOps._Equals
            c1.value = "Y"
            crit.NameSubQueryCriteria.Add(c1)

        End If

    End Sub

    ''' <summary>
    ''' Zero means no filter: "0" and "0.00" pass IsNumeric, but CDbl gives 0, so nothing is added.
    ''' "15" adds Options_Value_ID = 15 as a Decimal. IsNumeric, CDbl and CDec all follow the
    ''' current culture.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Options_Value_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero is accepted here, and the original string rather than a
    ''' converted Decimal is passed with the Decimal type name. "0" adds Options_Value_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then m_DataQuery.AddCriteria("Options_Value_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' values must not be Nothing, because Count is read without a check. An empty list adds no
    ''' criterion. The strings go to StaticInValues as they are, with no parsing or trimming.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Options_Value_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The empty string only fills the value argument; a null test needs no input from the caller.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IsNull()
        m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Counterpart of the IsNull setter, with the same placeholder value.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IsNotNull()
        m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Trim check rejects whitespace-only input, but the untrimmed original is stored, so "
    ''' abc" is compared with its leading space.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True that the plain
    ''' Equals setter leaves out.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Uses the same operator as SetWhere_Name_TX_Equals; only the trailing True tells the two
    ''' apart.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' QueryOption picks the comparison: "C" for contains, "SW" for starts-with, "EW" for
    ''' ends-with, "E" or an empty option for plain equals, and "ENC" for equals with the True flag.
    ''' Any other code adds nothing. VB string comparison treats Nothing as equal to an empty
    ''' string, so a Nothing option takes the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is used as given, and an empty list adds no condition; a Nothing list fails at
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches rows with no name; the empty string is only a placeholder value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' IsDate screens the text before CDate, so unparseable text adds nothing instead of throwing.
    ''' Both follow the current culture's date formats, and the full date and time value is compared
    ''' without truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A start date is required: with a blank or Nothing start nothing is added, even if the end is
    ''' a valid date. A valid start and end give a Between criterion. A valid start with a missing
    ''' or invalid end falls back to equality on the start alone, because IsDate(Nothing) is False.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit = m_DataQuery.NewQueryCriteria
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                ' TruncDate takes the caller's flag. The single-date branch below also sets
                ' DataType to DateTime, which this Between criterion does not.
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit = m_DataQuery.NewQueryCriteria
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves like the single-date branch of the range setter with truncation forced on, for
    ''' callers that have no end date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim crit = m_DataQuery.NewQueryCriteria
                crit.colname = "Creat_DT"
                crit.value = CDate(value)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = True
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a typed Date, so there is no parsing and no empty check, and the criterion is added on
    ''' every call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same as the GreaterThan setter with the opposite comparison; each call adds one more bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Tests the creation date for null; the empty string only fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Creat_BY setters follow the Name_TX pattern: blank input adds nothing, and the value is
    ''' stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes the trailing True, like the other partial-match setters.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX: "E", empty or Nothing mean plain equals, and
    ''' an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' <summary>
    ''' The list is passed through unchanged, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Creat_BY"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Mod_DT mirrors Creat_DT: the date text is checked with IsDate and converted with CDate in
    ''' the current culture, and invalid text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT range does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the same rules as the Creat_DT range: no start means no filter, both dates give
    ''' Between, and a start alone gives equality on the start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit = m_DataQuery.NewQueryCriteria
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit = m_DataQuery.NewQueryCriteria
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, whatever the range setters default to.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim crit = m_DataQuery.NewQueryCriteria
                crit.colname = "Mod_DT"
                crit.value = CDate(value)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = True
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' A typed Date, added on every call without a check.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on the modification date; the empty string is only a placeholder.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_BY setters repeat the Creat_BY pattern against the Mod_BY column.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same dispatch as the other option-code setters; a Nothing or empty code gives plain equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' <summary>
    ''' values must be non-Nothing; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Mod_BY"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Stores the caller's text, for example "Y", exactly as given; no case folding or mapping
    ''' happens here.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on the same option codes; an unknown code adds no Activ_YN condition.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' Lets a caller ask for several flag values at once, for example "Y" and "N". The list is not
    ''' checked against any allowed set.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Activ_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Category_Activ_YN uses the same string-setter rules as Activ_YN, against its own column.
    ''' </summary>
    Public Sub SetWhere_Category_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Category_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Category_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Category_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Category_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option-code dispatch; "E", empty or Nothing give plain equals.
    ''' </summary>
    Public Sub SetWhere_Category_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is ignored, and the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Category_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Category_Activ_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Category_Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Category_Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' As with Options_Value_ID, a value that converts to zero is treated as no filter, so a
    ''' Store_ID of 0 cannot be selected through this setter.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the raw string is passed with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' The store IDs are passed as strings without numeric checks.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Store_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches rows with no store; the empty string is only a placeholder.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Zero is skipped; other numeric text is converted with CDec before it is added.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Options_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the original string is passed rather than a Decimal.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then m_DataQuery.AddCriteria("Options_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' An empty list adds nothing; the entries are not parsed as numbers.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Options_Category_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Options_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Options_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Options_Category_Name_TX setters follow the Name_TX pattern, with the value stored
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option-code mapping as SetWhere_Name_TX; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list of names is passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Options_Category_Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Options_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Options_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' LookupValue setters apply the same blank check and keep the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_LookupValue_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_LookupValue_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_LookupValue_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_LookupValue_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_LookupValue_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on the same codes; "C" gives contains with the True flag.
    ''' </summary>
    Public Sub SetWhere_LookupValue(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("LookupValue", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is ignored, and the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_LookupValue_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "LookupValue"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_LookupValue_IsNull()
        m_DataQuery.AddCriteria("LookupValue", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_LookupValue_IsNotNull()
        m_DataQuery.AddCriteria("LookupValue", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Show_On_POS_YN is compared as a plain string, so its stored text must match the caller's
    ''' value exactly.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Show_On_POS_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Show_On_POS_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Show_On_POS_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Show_On_POS_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then _
            m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option-code dispatch as the other string columns.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Allows several flag values in one IN condition; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Show_On_POS_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Show_On_POS_YN_IsNull()
        m_DataQuery.AddCriteria("Show_On_POS_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Null test counterpart, with the usual empty-string placeholder.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_IsNotNull()
        m_DataQuery.AddCriteria("Show_On_POS_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


End Class 'V_OptionValueQueryHelper
