' Builds filter criteria for queries over reward rule records. The class exposes one family of
' SetWhere methods per column, and each method checks a caller-supplied value, converts it to the
' column's type and hands a column name, value, type label and operator to the inherited data
' query object. Text columns get equality, contains, starts-with, ends-with, no-case equality,
' code-driven, list and null tests. Numeric columns get nonzero equality, greater-than, list and
' null tests, and date columns get equality, range, truncated-date, greater-than, less-than and
' null tests. Blank, non-numeric or unparsable input is ignored rather than raised, so a caller
' can pass raw form fields for every column and only the filled-in ones produce criteria.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports GalriVik

''' <summary>
''' Each method adds at most one criterion per call and nothing here clears or replaces earlier
''' ones, so calling two methods for the same column passes two separate criteria to the shared
''' query object. The class keeps no state of its own, and every method works through m_DataQuery or
''' MyBase.DataQuery from BaseQueryHelper.
''' </summary>
Public Class PosRewardRulesQueryHelper
	Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an equality test on reward_rule_id only when the text is non-blank, passes IsNumeric
    ''' and is nonzero. For example, "42" becomes Decimal 42 with the equality operator, while "0",
    ''' "0.00", "abc" and "   " add nothing.
    ''' </summary>
    Public Sub SetWhere_reward_rule_id_Equals(value As String)
        ' The Trim call only serves the blank check: whitespace-only input is rejected here, but
        ' later steps still see the original untrimmed string.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                ' A value that parses to zero is dropped, so this method cannot filter for a zero
                ' id; the IsNull and IN_List methods are the only other ways to constrain this
                ' column here.
                If CDbl(value) <> 0
                    ' CDec can still throw for numeric text outside Decimal's range, such as
                    ' "1E30", because IsNumeric and CDbl both accept it.
                    m_DataQuery.AddCriteria("reward_rule_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, this method has no zero check and passes the original string
    ''' instead of a converted Decimal. For example, "0" yields reward_rule_id greater than "0" with
    ''' the type label "Decimal", and any conversion is left to the query object.
    ''' </summary>
    Public Sub SetWhere_reward_rule_id_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("reward_rule_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws at values.Count, and an empty list adds nothing. Entries are not
    ''' checked with IsNumeric, so the caller must supply valid numeric strings.
    ''' </summary>
    Public Sub SetWhere_reward_rule_id_IN_List(values As List(Of String))
        If values.Count > 0
            ' The criterion is requested from MyBase.DataQuery and filled in field by field. No
            ' AddCriteria call follows and no DataType is set, unlike the single-value methods.
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "reward_rule_id"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so each call adds the criterion unconditionally; String.Empty only fills the
    ''' value argument that AddCriteria requires.
    ''' </summary>
    Public Sub SetWhere_reward_rule_id_IsNull()
        m_DataQuery.AddCriteria("reward_rule_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_reward_rule_id_IsNotNull()
        m_DataQuery.AddCriteria("reward_rule_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text is passed exactly as given, including any leading or trailing spaces, so " Gold" and
    ''' "Gold" produce different criteria.
    ''' </summary>
    Public Sub SetWhere_name_tx_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The trailing True passed to AddCriteria is set on every pattern operator and on
    ''' EqualsNoCase, but not on plain Equals.
    ''' </summary>
    Public Sub SetWhere_name_tx_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same blank check as the other text methods; only the StartsWith operator differs.
    ''' </summary>
    Public Sub SetWhere_name_tx_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the StartsWith method with the EndsWith operator; the value still goes through
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_name_tx_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_name_tx_Equals and differs from it only by the
    ''' trailing True.
    ''' </summary>
    Public Sub SetWhere_name_tx_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Picks the operator from a short code: "C" contains, "E" or empty plain equality, "SW"
	''' starts-with, "EW" ends-with and "ENC" equality with the True flag. Codes are compared
	''' case-sensitively, so "c" or any unknown code adds nothing. A Nothing QueryOption compares
	''' equal to String.Empty under Visual Basic string rules and takes the "E" branch.
	''' </summary>
	Public Sub SetWhere_name_tx(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Throws on a Nothing list and does nothing for an empty one. The list object itself is
    ''' assigned to StaticInValues, not filtered or trimmed first.
    ''' </summary>
    Public Sub SetWhere_name_tx_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "name_tx"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the null test on name_tx whenever called; no argument is read.
    ''' </summary>
    Public Sub SetWhere_name_tx_IsNull()
        m_DataQuery.AddCriteria("name_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds the not-null counterpart of the method above with the same placeholder value.
    ''' </summary>
    Public Sub SetWhere_name_tx_IsNotNull()
        m_DataQuery.AddCriteria("name_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Accepts only text that IsDate can parse, then converts it with CDate, so the result depends
    ''' on the current culture's date format. No TruncDate flag is set, so the full Date value,
    ''' including any time part, is handed over; SetWhere_creat_dt_DateTrunc sets that flag for the
    ''' same comparison.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsDate(value)
                m_DataQuery.AddCriteria("creat_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True, so ranges built
    ''' this way always request truncation.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Range(StartValue As String, EndValue As String)
        SetWhere_creat_dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Outcome depends on which strings parse. With both dates valid, it builds a Between criterion
    ''' from StartValue to EndValue. With only StartValue valid, for example an empty or garbled
    ''' EndValue, it falls back to an equality test on the start date. A blank StartValue adds
    ''' nothing even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())
            ' IsDate returns False for Nothing, so a missing EndValue drops to the single-date
            ' branch instead of failing.
            If IsDate(StartValue) AndAlso IsDate(EndValue)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "creat_dt"
                tDQC.value = CDate(StartValue)
                tDQC.Endvalue = CDate(EndValue)
                ' The two ends are stored as given without ordering them, so a start later than
                ' the end is passed on unchanged.
                tDQC.op = GalriVik.DataqueryOps.Between
                tDQC.TruncDate = TruncDateField
            ElseIf IsDate(StartValue)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "creat_dt"
                tDQC.value = CDate(StartValue)
                tDQC.op = GalriVik.DataqueryOps._Equals
                tDQC.TruncDate = TruncDateField
                ' This branch sets DataType explicitly, while the Between branch above leaves it
                ' as NewQueryCriteria returned it.
                tDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the single-date branch of the Range method, except that TruncDate is
    ''' always True and cannot be turned off by the caller.
    ''' </summary>
    Public Sub SetWhere_creat_dt_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsDate(value)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "creat_dt"
                tDQC.value = CDate(value)
                tDQC.op = GalriVik.DataqueryOps._Equals
                tDQC.TruncDate = True
                tDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date instead of text, so no parsing or validation happens here. Because Date is a
    ''' value type it is never Nothing, and an unset argument is added as the minimum Date value.
    ''' </summary>
    Public Sub SetWhere_creat_dt_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("creat_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Counterpart of the GreaterThan method with the LessThan operator and the same lack of
    ''' checks.
    ''' </summary>
    Public Sub SetWhere_creat_dt_LessThan(value As Date)
        m_DataQuery.AddCriteria("creat_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Passes String.Empty with the "DateTime" label; the operator alone decides the test, and no
    ''' date conversion runs.
    ''' </summary>
    Public Sub SetWhere_creat_dt_IsNull()
        m_DataQuery.AddCriteria("creat_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_creat_dt_IsNotNull()
        m_DataQuery.AddCriteria("creat_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on creat_by with the text unconverted and untrimmed.
    ''' </summary>
    Public Sub SetWhere_creat_by_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on creat_by, flagged with True like the other pattern operators.
    ''' </summary>
    Public Sub SetWhere_creat_by_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on creat_by; a whitespace-only prefix is rejected by the blank check.
    ''' </summary>
    Public Sub SetWhere_creat_by_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on creat_by with the same blank check.
    ''' </summary>
    Public Sub SetWhere_creat_by_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_creat_by_Equals; only the trailing True differs.
    ''' </summary>
    Public Sub SetWhere_creat_by_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Same code table as SetWhere_name_tx, applied to creat_by. For example, ("adm", "SW") adds a
	''' starts-with criterion, while ("adm", "sw") adds nothing because the codes are matched
	''' case-sensitively.
	''' </summary>
	Public Sub SetWhere_creat_by(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Builds an InQuery criterion for creat_by from the given strings; Nothing throws and an empty
    ''' list is skipped.
    ''' </summary>
    Public Sub SetWhere_creat_by_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "creat_by"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on creat_by.
    ''' </summary>
    Public Sub SetWhere_creat_by_IsNull()
        m_DataQuery.AddCriteria("creat_by", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on creat_by.
    ''' </summary>
    Public Sub SetWhere_creat_by_IsNotNull()
        m_DataQuery.AddCriteria("creat_by", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Parses mod_dt text with IsDate and CDate and passes the full Date value, time part included,
    ''' without the truncation flag.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsDate(value)
                m_DataQuery.AddCriteria("mod_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form; truncation defaults to True as in the other Range overloads.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Range(StartValue As String, EndValue As String)
        SetWhere_mod_dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Follows the same three cases as SetWhere_creat_dt_Range: Between when both strings parse,
    ''' start-date equality when only StartValue parses, and nothing when StartValue is blank or
    ''' unparsable.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())
            ' Both checks must pass for Between; one bad end string quietly narrows the filter to
            ' a single date.
            If IsDate(StartValue) AndAlso IsDate(EndValue)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "mod_dt"
                tDQC.value = CDate(StartValue)
                tDQC.Endvalue = CDate(EndValue)
                tDQC.op = GalriVik.DataqueryOps.Between
                tDQC.TruncDate = TruncDateField
            ElseIf IsDate(StartValue)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "mod_dt"
                tDQC.value = CDate(StartValue)
                tDQC.op = GalriVik.DataqueryOps._Equals
                tDQC.TruncDate = TruncDateField
                tDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates; use SetWhere_mod_dt_Equals when the exact stored time should be compared.
    ''' </summary>
    Public Sub SetWhere_mod_dt_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsDate(value)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "mod_dt"
                tDQC.value = CDate(value)
                tDQC.op = GalriVik.DataqueryOps._Equals
                tDQC.TruncDate = True
                tDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' No validation on the Date argument; each call adds one criterion.
    ''' </summary>
    Public Sub SetWhere_mod_dt_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("mod_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than on mod_dt; the boundary value itself is not included by the operator's
    ''' name, and nothing here adjusts it.
    ''' </summary>
    Public Sub SetWhere_mod_dt_LessThan(value As Date)
        m_DataQuery.AddCriteria("mod_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on mod_dt with a placeholder value.
    ''' </summary>
    Public Sub SetWhere_mod_dt_IsNull()
        m_DataQuery.AddCriteria("mod_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_mod_dt_IsNotNull()
        m_DataQuery.AddCriteria("mod_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on mod_by, value passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_mod_by_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on mod_by with the True flag.
    ''' </summary>
    Public Sub SetWhere_mod_by_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on mod_by.
    ''' </summary>
    Public Sub SetWhere_mod_by_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on mod_by.
    ''' </summary>
    Public Sub SetWhere_mod_by_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on mod_by with the True flag that SetWhere_mod_by_Equals omits.
    ''' </summary>
    Public Sub SetWhere_mod_by_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for mod_by; an unknown code such as "X" or a lowercase code silently
	''' adds no criterion.
	''' </summary>
	Public Sub SetWhere_mod_by(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery criterion on mod_by; entries are used as given.
    ''' </summary>
    Public Sub SetWhere_mod_by_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "mod_by"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on mod_by.
    ''' </summary>
    Public Sub SetWhere_mod_by_IsNull()
        m_DataQuery.AddCriteria("mod_by", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_mod_by_IsNotNull()
        m_DataQuery.AddCriteria("mod_by", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' activ_yn is handled as free text, so no check limits the value to any fixed set; "maybe" is
    ''' passed along as readily as any other string.
    ''' </summary>
    Public Sub SetWhere_activ_yn_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on activ_yn; the same pattern operators are offered for this column as for the
    ''' longer text columns.
    ''' </summary>
    Public Sub SetWhere_activ_yn_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on activ_yn.
    ''' </summary>
    Public Sub SetWhere_activ_yn_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on activ_yn.
    ''' </summary>
    Public Sub SetWhere_activ_yn_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on activ_yn.
    ''' </summary>
    Public Sub SetWhere_activ_yn_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for activ_yn. For example, ("Y", "") and ("Y", "E") add the same plain
	''' equality criterion.
	''' </summary>
	Public Sub SetWhere_activ_yn(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery on activ_yn; a list such as {"Y", "N"} is assigned unchanged.
    ''' </summary>
    Public Sub SetWhere_activ_yn_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "activ_yn"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on activ_yn.
    ''' </summary>
    Public Sub SetWhere_activ_yn_IsNull()
        m_DataQuery.AddCriteria("activ_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_activ_yn_IsNotNull()
        m_DataQuery.AddCriteria("activ_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on ref_reward_cd using the raw text.
    ''' </summary>
    Public Sub SetWhere_ref_reward_cd_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on ref_reward_cd.
    ''' </summary>
    Public Sub SetWhere_ref_reward_cd_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on ref_reward_cd.
    ''' </summary>
    Public Sub SetWhere_ref_reward_cd_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on ref_reward_cd.
    ''' </summary>
    Public Sub SetWhere_ref_reward_cd_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on ref_reward_cd.
    ''' </summary>
    Public Sub SetWhere_ref_reward_cd_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for ref_reward_cd, using the same mapping and the same unreachable empty
	''' test on the "ENC" line.
	''' </summary>
	Public Sub SetWhere_ref_reward_cd(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ref_reward_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery on ref_reward_cd.
    ''' </summary>
    Public Sub SetWhere_ref_reward_cd_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "ref_reward_cd"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on ref_reward_cd.
    ''' </summary>
    Public Sub SetWhere_ref_reward_cd_IsNull()
        m_DataQuery.AddCriteria("ref_reward_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ref_reward_cd_IsNotNull()
        m_DataQuery.AddCriteria("ref_reward_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on points_amnt_nr. For example, "150" adds Decimal 150, "-5" adds
    ''' Decimal -5 because only zero is excluded, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_points_amnt_nr_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                ' CDbl is used only for the zero test, while CDec produces the value that is
                ' actually sent.
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("points_amnt_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the original text for points_amnt_nr with the "Decimal" label; "0" is accepted here
    ''' even though the Equals variant drops it.
    ''' </summary>
    Public Sub SetWhere_points_amnt_nr_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("points_amnt_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on points_amnt_nr with unvalidated strings.
    ''' </summary>
    Public Sub SetWhere_points_amnt_nr_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "points_amnt_nr"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on points_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_points_amnt_nr_IsNull()
        m_DataQuery.AddCriteria("points_amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_points_amnt_nr_IsNotNull()
        m_DataQuery.AddCriteria("points_amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on max_discount_nr; "12.5" becomes Decimal 12.5, and a zero or
    ''' non-numeric string adds nothing.
    ''' </summary>
    Public Sub SetWhere_max_discount_nr_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    ' CDec uses the current culture, so a decimal separator that IsNumeric accepts
                    ' is also what CDec reads.
                    m_DataQuery.AddCriteria("max_discount_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on max_discount_nr using the unconverted string.
    ''' </summary>
    Public Sub SetWhere_max_discount_nr_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("max_discount_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on max_discount_nr.
    ''' </summary>
    Public Sub SetWhere_max_discount_nr_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "max_discount_nr"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on max_discount_nr.
    ''' </summary>
    Public Sub SetWhere_max_discount_nr_IsNull()
        m_DataQuery.AddCriteria("max_discount_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_max_discount_nr_IsNotNull()
        m_DataQuery.AddCriteria("max_discount_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on amnt_nr following the same three gates: non-blank, IsNumeric,
    ''' not zero.
    ''' </summary>
    Public Sub SetWhere_amnt_nr_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("amnt_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on amnt_nr; negative text such as "-1" passes IsNumeric and is sent as is.
    ''' </summary>
    Public Sub SetWhere_amnt_nr_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("amnt_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on amnt_nr.
    ''' </summary>
    Public Sub SetWhere_amnt_nr_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "amnt_nr"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on amnt_nr.
    ''' </summary>
    Public Sub SetWhere_amnt_nr_IsNull()
        m_DataQuery.AddCriteria("amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_amnt_nr_IsNotNull()
        m_DataQuery.AddCriteria("amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on expiration_cd using the raw text.
    ''' </summary>
    Public Sub SetWhere_expiration_cd_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on expiration_cd.
    ''' </summary>
    Public Sub SetWhere_expiration_cd_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on expiration_cd.
    ''' </summary>
    Public Sub SetWhere_expiration_cd_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on expiration_cd.
    ''' </summary>
    Public Sub SetWhere_expiration_cd_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on expiration_cd.
    ''' </summary>
    Public Sub SetWhere_expiration_cd_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for expiration_cd; the value must be non-blank before the code is even
	''' looked at.
	''' </summary>
	Public Sub SetWhere_expiration_cd(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("expiration_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery on expiration_cd.
    ''' </summary>
    Public Sub SetWhere_expiration_cd_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "expiration_cd"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on expiration_cd.
    ''' </summary>
    Public Sub SetWhere_expiration_cd_IsNull()
        m_DataQuery.AddCriteria("expiration_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_expiration_cd_IsNotNull()
        m_DataQuery.AddCriteria("expiration_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on allow_compounding_yn; as with activ_yn, any non-blank text is accepted.
    ''' </summary>
    Public Sub SetWhere_allow_compounding_yn_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on allow_compounding_yn.
    ''' </summary>
    Public Sub SetWhere_allow_compounding_yn_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on allow_compounding_yn.
    ''' </summary>
    Public Sub SetWhere_allow_compounding_yn_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on allow_compounding_yn.
    ''' </summary>
    Public Sub SetWhere_allow_compounding_yn_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on allow_compounding_yn.
    ''' </summary>
    Public Sub SetWhere_allow_compounding_yn_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for allow_compounding_yn.
	''' </summary>
	Public Sub SetWhere_allow_compounding_yn(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("allow_compounding_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery on allow_compounding_yn.
    ''' </summary>
    Public Sub SetWhere_allow_compounding_yn_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "allow_compounding_yn"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on allow_compounding_yn.
    ''' </summary>
    Public Sub SetWhere_allow_compounding_yn_IsNull()
        m_DataQuery.AddCriteria("allow_compounding_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_allow_compounding_yn_IsNotNull()
        m_DataQuery.AddCriteria("allow_compounding_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on points_cap_yn with the raw text.
    ''' </summary>
    Public Sub SetWhere_points_cap_yn_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on points_cap_yn.
    ''' </summary>
    Public Sub SetWhere_points_cap_yn_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on points_cap_yn.
    ''' </summary>
    Public Sub SetWhere_points_cap_yn_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on points_cap_yn.
    ''' </summary>
    Public Sub SetWhere_points_cap_yn_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on points_cap_yn.
    ''' </summary>
    Public Sub SetWhere_points_cap_yn_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for points_cap_yn.
	''' </summary>
	Public Sub SetWhere_points_cap_yn(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("points_cap_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery on points_cap_yn.
    ''' </summary>
    Public Sub SetWhere_points_cap_yn_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "points_cap_yn"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on points_cap_yn.
    ''' </summary>
    Public Sub SetWhere_points_cap_yn_IsNull()
        m_DataQuery.AddCriteria("points_cap_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_points_cap_yn_IsNotNull()
        m_DataQuery.AddCriteria("points_cap_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on dept_id; as with reward_rule_id, a zero id cannot be selected
    ''' here.
    ''' </summary>
    Public Sub SetWhere_dept_id_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("dept_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on dept_id with the original string; "0" gives all dept_id values above zero.
    ''' </summary>
    Public Sub SetWhere_dept_id_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("dept_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on dept_id; the entries stay strings, although the single-value Equals method
    ''' converts to Decimal.
    ''' </summary>
    Public Sub SetWhere_dept_id_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "dept_id"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on dept_id.
    ''' </summary>
    Public Sub SetWhere_dept_id_IsNull()
        m_DataQuery.AddCriteria("dept_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_dept_id_IsNotNull()
        m_DataQuery.AddCriteria("dept_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on category_id.
    ''' </summary>
    Public Sub SetWhere_category_id_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("category_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on category_id using unconverted text.
    ''' </summary>
    Public Sub SetWhere_category_id_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("category_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on category_id.
    ''' </summary>
    Public Sub SetWhere_category_id_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "category_id"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on category_id.
    ''' </summary>
    Public Sub SetWhere_category_id_IsNull()
        m_DataQuery.AddCriteria("category_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_category_id_IsNotNull()
        m_DataQuery.AddCriteria("category_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on sub_category_id.
    ''' </summary>
    Public Sub SetWhere_sub_category_id_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("sub_category_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on sub_category_id.
    ''' </summary>
    Public Sub SetWhere_sub_category_id_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("sub_category_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on sub_category_id.
    ''' </summary>
    Public Sub SetWhere_sub_category_id_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "sub_category_id"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on sub_category_id.
    ''' </summary>
    Public Sub SetWhere_sub_category_id_IsNull()
        m_DataQuery.AddCriteria("sub_category_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_sub_category_id_IsNotNull()
        m_DataQuery.AddCriteria("sub_category_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on item_id; "7" becomes Decimal 7 and " 7 " is also accepted, since
    ''' IsNumeric tolerates surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_item_id_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("item_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on item_id with the raw string, so " 7 " is sent with its spaces.
    ''' </summary>
    Public Sub SetWhere_item_id_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("item_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on item_id.
    ''' </summary>
    Public Sub SetWhere_item_id_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "item_id"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on item_id.
    ''' </summary>
    Public Sub SetWhere_item_id_IsNull()
        m_DataQuery.AddCriteria("item_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_item_id_IsNotNull()
        m_DataQuery.AddCriteria("item_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on store_id.
    ''' </summary>
    Public Sub SetWhere_store_id_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("store_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on store_id.
    ''' </summary>
    Public Sub SetWhere_store_id_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("store_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on store_id.
    ''' </summary>
    Public Sub SetWhere_store_id_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "store_id"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on store_id.
    ''' </summary>
    Public Sub SetWhere_store_id_IsNull()
        m_DataQuery.AddCriteria("store_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_store_id_IsNotNull()
        m_DataQuery.AddCriteria("store_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on qualifier_amnt_nr; a fractional value like "0.5" passes because
    ''' only an exact zero is dropped.
    ''' </summary>
    Public Sub SetWhere_qualifier_amnt_nr_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("qualifier_amnt_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on qualifier_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_qualifier_amnt_nr_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("qualifier_amnt_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on qualifier_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_qualifier_amnt_nr_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "qualifier_amnt_nr"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on qualifier_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_qualifier_amnt_nr_IsNull()
        m_DataQuery.AddCriteria("qualifier_amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_qualifier_amnt_nr_IsNotNull()
        m_DataQuery.AddCriteria("qualifier_amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Date equality on start_dt; text that IsDate rejects adds nothing, and no truncation flag is
    ''' set.
    ''' </summary>
    Public Sub SetWhere_start_dt_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsDate(value)
                m_DataQuery.AddCriteria("start_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults truncation to True for start_dt ranges.
    ''' </summary>
    Public Sub SetWhere_start_dt_Range(StartValue As String, EndValue As String)
        SetWhere_start_dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same logic as the other Range methods, applied to start_dt: Between when both ends parse,
    ''' start-date equality when only the start parses.
    ''' </summary>
    Public Sub SetWhere_start_dt_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())
            ' The blank check above covers only StartValue, so EndValue relies on IsDate alone to
            ' screen out Nothing or empty text.
            If IsDate(StartValue) AndAlso IsDate(EndValue)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "start_dt"
                tDQC.value = CDate(StartValue)
                tDQC.Endvalue = CDate(EndValue)
                tDQC.op = GalriVik.DataqueryOps.Between
                tDQC.TruncDate = TruncDateField
            ElseIf IsDate(StartValue)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "start_dt"
                tDQC.value = CDate(StartValue)
                tDQC.op = GalriVik.DataqueryOps._Equals
                tDQC.TruncDate = TruncDateField
                tDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated-date equality on start_dt, with TruncDate and DataType both fixed.
    ''' </summary>
    Public Sub SetWhere_start_dt_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsDate(value)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "start_dt"
                tDQC.value = CDate(value)
                tDQC.op = GalriVik.DataqueryOps._Equals
                tDQC.TruncDate = True
                tDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on start_dt with no checks on the Date argument.
    ''' </summary>
    Public Sub SetWhere_start_dt_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("start_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than on start_dt.
    ''' </summary>
    Public Sub SetWhere_start_dt_LessThan(value As Date)
        m_DataQuery.AddCriteria("start_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on start_dt.
    ''' </summary>
    Public Sub SetWhere_start_dt_IsNull()
        m_DataQuery.AddCriteria("start_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_start_dt_IsNotNull()
        m_DataQuery.AddCriteria("start_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Date equality on end_dt with the full parsed value.
    ''' </summary>
    Public Sub SetWhere_end_dt_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsDate(value)
                m_DataQuery.AddCriteria("end_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults truncation to True for end_dt ranges.
    ''' </summary>
    Public Sub SetWhere_end_dt_Range(StartValue As String, EndValue As String)
        SetWhere_end_dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range logic for end_dt; StartValue and EndValue bound the end_dt column itself, not the
    ''' start_dt column.
    ''' </summary>
    Public Sub SetWhere_end_dt_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())
            ' Both strings must parse for the Between branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "end_dt"
                tDQC.value = CDate(StartValue)
                tDQC.Endvalue = CDate(EndValue)
                tDQC.op = GalriVik.DataqueryOps.Between
                tDQC.TruncDate = TruncDateField
            ElseIf IsDate(StartValue)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "end_dt"
                tDQC.value = CDate(StartValue)
                tDQC.op = GalriVik.DataqueryOps._Equals
                tDQC.TruncDate = TruncDateField
                tDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated-date equality on end_dt.
    ''' </summary>
    Public Sub SetWhere_end_dt_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsDate(value)
                Dim tDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tDQC.colname = "end_dt"
                tDQC.value = CDate(value)
                tDQC.op = GalriVik.DataqueryOps._Equals
                tDQC.TruncDate = True
                tDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on end_dt.
    ''' </summary>
    Public Sub SetWhere_end_dt_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("end_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than on end_dt.
    ''' </summary>
    Public Sub SetWhere_end_dt_LessThan(value As Date)
        m_DataQuery.AddCriteria("end_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on end_dt.
    ''' </summary>
    Public Sub SetWhere_end_dt_IsNull()
        m_DataQuery.AddCriteria("end_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_end_dt_IsNotNull()
        m_DataQuery.AddCriteria("end_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on earn_unit_cd with the raw text.
    ''' </summary>
    Public Sub SetWhere_earn_unit_cd_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on earn_unit_cd.
    ''' </summary>
    Public Sub SetWhere_earn_unit_cd_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on earn_unit_cd.
    ''' </summary>
    Public Sub SetWhere_earn_unit_cd_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on earn_unit_cd.
    ''' </summary>
    Public Sub SetWhere_earn_unit_cd_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on earn_unit_cd.
    ''' </summary>
    Public Sub SetWhere_earn_unit_cd_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for earn_unit_cd.
	''' </summary>
	Public Sub SetWhere_earn_unit_cd(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("earn_unit_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery on earn_unit_cd.
    ''' </summary>
    Public Sub SetWhere_earn_unit_cd_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "earn_unit_cd"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on earn_unit_cd.
    ''' </summary>
    Public Sub SetWhere_earn_unit_cd_IsNull()
        m_DataQuery.AddCriteria("earn_unit_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_earn_unit_cd_IsNotNull()
        m_DataQuery.AddCriteria("earn_unit_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on earn_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_earn_amnt_nr_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("earn_amnt_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on earn_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_earn_amnt_nr_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("earn_amnt_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on earn_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_earn_amnt_nr_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "earn_amnt_nr"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on earn_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_earn_amnt_nr_IsNull()
        m_DataQuery.AddCriteria("earn_amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_earn_amnt_nr_IsNotNull()
        m_DataQuery.AddCriteria("earn_amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on redeem_unit_cd with the raw text.
    ''' </summary>
    Public Sub SetWhere_redeem_unit_cd_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on redeem_unit_cd.
    ''' </summary>
    Public Sub SetWhere_redeem_unit_cd_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on redeem_unit_cd.
    ''' </summary>
    Public Sub SetWhere_redeem_unit_cd_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on redeem_unit_cd.
    ''' </summary>
    Public Sub SetWhere_redeem_unit_cd_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on redeem_unit_cd.
    ''' </summary>
    Public Sub SetWhere_redeem_unit_cd_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for redeem_unit_cd.
	''' </summary>
	Public Sub SetWhere_redeem_unit_cd(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("redeem_unit_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery on redeem_unit_cd.
    ''' </summary>
    Public Sub SetWhere_redeem_unit_cd_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "redeem_unit_cd"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on redeem_unit_cd.
    ''' </summary>
    Public Sub SetWhere_redeem_unit_cd_IsNull()
        m_DataQuery.AddCriteria("redeem_unit_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_redeem_unit_cd_IsNotNull()
        m_DataQuery.AddCriteria("redeem_unit_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on redeem_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_redeem_amnt_nr_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("redeem_amnt_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on redeem_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_redeem_amnt_nr_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("redeem_amnt_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on redeem_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_redeem_amnt_nr_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "redeem_amnt_nr"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on redeem_amnt_nr.
    ''' </summary>
    Public Sub SetWhere_redeem_amnt_nr_IsNull()
        m_DataQuery.AddCriteria("redeem_amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_redeem_amnt_nr_IsNotNull()
        m_DataQuery.AddCriteria("redeem_amnt_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on end_on_sunday_yn; the value is not limited to any particular letters.
    ''' </summary>
    Public Sub SetWhere_end_on_sunday_yn_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on end_on_sunday_yn.
    ''' </summary>
    Public Sub SetWhere_end_on_sunday_yn_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on end_on_sunday_yn.
    ''' </summary>
    Public Sub SetWhere_end_on_sunday_yn_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on end_on_sunday_yn.
    ''' </summary>
    Public Sub SetWhere_end_on_sunday_yn_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on end_on_sunday_yn.
    ''' </summary>
    Public Sub SetWhere_end_on_sunday_yn_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for end_on_sunday_yn.
	''' </summary>
	Public Sub SetWhere_end_on_sunday_yn(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("end_on_sunday_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery on end_on_sunday_yn.
    ''' </summary>
    Public Sub SetWhere_end_on_sunday_yn_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "end_on_sunday_yn"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on end_on_sunday_yn.
    ''' </summary>
    Public Sub SetWhere_end_on_sunday_yn_IsNull()
        m_DataQuery.AddCriteria("end_on_sunday_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_end_on_sunday_yn_IsNotNull()
        m_DataQuery.AddCriteria("end_on_sunday_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' start_date_cd is a text column despite its name, so it gets the string operators and no
    ''' IsDate parsing.
    ''' </summary>
    Public Sub SetWhere_start_date_cd_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on start_date_cd.
    ''' </summary>
    Public Sub SetWhere_start_date_cd_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on start_date_cd.
    ''' </summary>
    Public Sub SetWhere_start_date_cd_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on start_date_cd.
    ''' </summary>
    Public Sub SetWhere_start_date_cd_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on start_date_cd.
    ''' </summary>
    Public Sub SetWhere_start_date_cd_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Code-driven variant for start_date_cd.
	''' </summary>
	Public Sub SetWhere_start_date_cd(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("start_date_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' InQuery on start_date_cd.
    ''' </summary>
    Public Sub SetWhere_start_date_cd_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "start_date_cd"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on start_date_cd.
    ''' </summary>
    Public Sub SetWhere_start_date_cd_IsNull()
        m_DataQuery.AddCriteria("start_date_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_start_date_cd_IsNotNull()
        m_DataQuery.AddCriteria("start_date_cd", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric equality on rollover_months_nr. For example, "6" becomes Decimal 6 and "0"
    ''' adds nothing, so a zero count is reachable only through the IN_List or null methods.
    ''' </summary>
    Public Sub SetWhere_rollover_months_nr_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                If CDbl(value) <> 0
                    m_DataQuery.AddCriteria("rollover_months_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on rollover_months_nr; "0" here selects every positive count.
    ''' </summary>
    Public Sub SetWhere_rollover_months_nr_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("rollover_months_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on rollover_months_nr; Nothing throws and an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_rollover_months_nr_IN_List(values As List(Of String))
        If values.Count > 0
            Dim tDQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            tDQC.colname = "rollover_months_nr"
            tDQC.op = GalriVik.DataqueryOps.InQuery
            tDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on rollover_months_nr.
    ''' </summary>
    Public Sub SetWhere_rollover_months_nr_IsNull()
        m_DataQuery.AddCriteria("rollover_months_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on rollover_months_nr, the last column family in the class.
    ''' </summary>
    Public Sub SetWhere_rollover_months_nr_IsNotNull()
        m_DataQuery.AddCriteria("rollover_months_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


End Class
