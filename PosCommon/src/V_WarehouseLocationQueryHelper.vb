' Builds filter criteria for queries over a warehouse-location view. It has one setter for each
' column and comparison, and each setter appends a criterion to the query object inherited from
' GalriVik.BaseQueryHelper. A caller creates the helper and calls any number of SetWhere_ methods,
' and that shared query object accumulates the criteria; nothing in this class runs the query or
' removes a criterion. Most setters add nothing when their input is Nothing, blank, non-numeric or
' not a date, so a search form can pass every field without checking it first. Numeric, text and
' date setters differ in how they validate and in the data-type label they pass on. The
' two-argument text setters pick an operator from a short option code.
Option Strict OFF
Option Explicit ON

''' <summary>
''' Every setter writes into state held by the base class, so one instance keeps accumulating
''' criteria across calls. Reuse an instance only when its earlier filters should still apply,
''' because nothing here clears them.
''' </summary>
Public Class V_WarehouseLocationQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Only calls the base constructor, which must leave the query object ready. Every setter below
    ''' reads that object with no null check.
    ''' </summary>
    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Unlike the AddCriteria-based setters, this takes a criterion object from NewQueryCriteria
    ''' and fills it in field by field without passing it anywhere else. Only the column, the
    ''' operator and the combining condition are set, and no comparison value is assigned.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_ID_IsNotNull()
        Dim DataQueryCriteriaT As GalriVik.DataQueryCriteria
        ' Reached through DataQuery here, while the other setters use m_DataQuery directly;
        ' neither name is declared in this class.
        DataQueryCriteriaT = DataQuery.NewQueryCriteria
        DataQueryCriteriaT.colname = "Loc_Row_ID"
        DataQueryCriteriaT.op = GalriVik.DataqueryOps.IsNotNull
        ' Only the three IsNotNull setters at the top assign the _And condition explicitly. The
        ' AddCriteria-based setters leave the combining condition to AddCriteria.
        DataQueryCriteriaT.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
    End Sub

    ''' <summary>
    ''' Same construction as the Loc_Row_ID version, applied to Loc_Level_ID, to keep only rows
    ''' where that column has a value.
    ''' </summary>
    Public Sub SetWhere_Loc_Level_ID_IsNotNull()
        Dim DataQueryCriteriaT As GalriVik.DataQueryCriteria
        DataQueryCriteriaT = DataQuery.NewQueryCriteria
        DataQueryCriteriaT.colname = "Loc_Level_ID"
        DataQueryCriteriaT.op = GalriVik.DataqueryOps.IsNotNull
        DataQueryCriteriaT.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
    End Sub

    ''' <summary>
    ''' Same field-by-field construction for Loc_Bin_ID; SetWhere_Loc_Bin_ID_IsNull further down
    ''' adds the opposite test through AddCriteria instead.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_ID_IsNotNull()
        Dim DataQueryCriteriaT As GalriVik.DataQueryCriteria
        DataQueryCriteriaT = DataQuery.NewQueryCriteria
        DataQueryCriteriaT.colname = "Loc_Bin_ID"
        DataQueryCriteriaT.op = GalriVik.DataqueryOps.IsNotNull
        DataQueryCriteriaT.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
    End Sub

    ''' <summary>
    ''' Adds an exact Decimal match only for a non-blank numeric string whose value is not zero, so
    ''' zero acts as "no filter". For example, "12" adds Warehouse_Location_ID = 12 and "-3" adds =
    ''' -3, while "0", "0.00", "abc", "   " and Nothing add nothing. The Nothing test comes first
    ''' because AndAlso stops there, before Trim is called on a null reference.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			' CDec converts the already-checked string, so the criterion carries a Decimal value
			' to match the "Decimal" label rather than the raw text.
			m_DataQuery.AddCriteria("Warehouse_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Unlike Equals, zero is accepted here, so "0" adds Warehouse_Location_ID &gt; 0. The value is
    ''' passed on as the original string, untrimmed and unconverted, with only the "Decimal" label
    ''' to say how it is typed.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

    ''' <summary>
    ''' Always adds the criterion because there is no input to check. String.Empty only fills the
    ''' value slot that AddCriteria takes.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Same zero-skipping rule as the location ID: "7" filters Warehouse_ID = 7, but "0" leaves the
    ''' query unchanged. A caller therefore cannot filter for a zero Warehouse_ID through this
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' A negative string such as "-1" passes IsNumeric and adds Warehouse_ID &gt; -1; blank or
    ''' non-numeric text is ignored.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test without conditions. Each call appends another criterion, because this
    ''' class never checks whether the column is already filtered.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Text setters only test that the input is not Nothing and not all whitespace. The untrimmed
    ''' value is what gets passed on, so " Dock " keeps its spaces. This plain exact form omits the
    ''' trailing True argument that the other text operators pass.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, as StartsWith, EndsWith and EqualsNoCase also do.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same checks as Contains; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

    ''' <summary>
    ''' Same checks as Contains, using the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Location_Name_TX_Equals except for the True flag, which is the only
    ''' thing separating the two exact matches.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Maps a short option code to one of the fixed-operator forms above: "C" for Contains, "E" for
	''' exact, "SW" for StartsWith, "EW" for EndsWith and "ENC" for exact with the True flag. An
	''' empty code gets the plain exact match, and so does Nothing, because VB string equality
	''' treats Nothing as equal to "". Any other code, such as "X", adds no criterion, and a blank
	''' value is ignored whatever the code.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Location_Name_TX with no input to check.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Example: "2.5" is numeric and non-zero, so CDbl gives 2.5 and CDec stores 2.5 as the Decimal
    ''' to match. "0" is dropped before any conversion.
    ''' </summary>
    Public Sub SetWhere_Order_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Order_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Zero passes here, so "0" gives Order_NR &gt; 0. This differs from the Equals setter, where
    ''' "0" means no filter.
    ''' </summary>
    Public Sub SetWhere_Order_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Order_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Order_NR with no conditions.
    ''' </summary>
    Public Sub SetWhere_Order_NR_IsNull()
		m_DataQuery.AddCriteria("Order_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Whitespace-only input such as "  " is treated as absent, because the check trims before
    ''' testing for emptiness even though the value passed on is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Same guard as the Equals form, plus the True flag that every non-exact text operator
    ''' carries.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches Creat_BY values that begin with the given text, using the same guard and flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches Creat_BY values that end with the given text, using the same guard and flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Routes like the other option-code setters. For example, ("adm", "SW") adds a StartsWith
	''' criterion with the True flag, ("adm", "") adds an exact match without it, and ("adm", "Z")
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Creat_BY with no conditions.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Accepts any string that IsDate recognises and stores the CDate result with its time part. A
    ''' date-only input therefore becomes that day at midnight. No TruncDate flag is set here,
    ''' unlike in SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, so callers that leave it out get the truncated form.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Needs a non-blank StartValue, and EndValue decides the shape. When both parse, one Between
    ''' criterion spans StartValue to EndValue. When EndValue is blank, Nothing or not a date, the
    ''' range collapses to an equality on StartValue alone. An unparseable StartValue adds nothing,
    ''' even when EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim DataQueryCriteriaT As GalriVik.DataQueryCriteria
				' Built field by field so that Endvalue and TruncDate can be set; none of the
				' AddCriteria calls in this class supply either one.
				DataQueryCriteriaT = m_DataQuery.NewQueryCriteria
				DataQueryCriteriaT.colname = "Creat_DT"
				DataQueryCriteriaT.value = CDate(StartValue)
				' Both strings passed IsDate in the condition above, so these CDate conversions
				' have already been shown to parse.
				DataQueryCriteriaT.Endvalue = CDate(EndValue)
				DataQueryCriteriaT.op = GalriVik.DataqueryOps.Between
				DataQueryCriteriaT.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim DataQueryCriteriaT As GalriVik.DataQueryCriteria
				DataQueryCriteriaT = m_DataQuery.NewQueryCriteria
				DataQueryCriteriaT.colname = "Creat_DT"
				DataQueryCriteriaT.value = CDate(StartValue)
				DataQueryCriteriaT.op = GalriVik.DataqueryOps._Equals
                DataQueryCriteriaT.TruncDate = TruncDateField
                DataQueryCriteriaT.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Produces the same criterion as SetWhere_Creat_DT_Range called with a valid start, an
    ''' unusable end and TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim DataQueryCriteriaT As GalriVik.DataQueryCriteria
			DataQueryCriteriaT = m_DataQuery.NewQueryCriteria
			DataQueryCriteriaT.colname = "Creat_DT"
			DataQueryCriteriaT.value = CDate(value)
			DataQueryCriteriaT.op = GalriVik.DataqueryOps._Equals
			DataQueryCriteriaT.TruncDate = True
			DataQueryCriteriaT.DataType = "DateTime"
		End If
	End Sub

    ''' <summary>
    ''' Takes a DateTime rather than a string, so there is no validation and every call adds a
    ''' criterion. CDate returns a DateTime unchanged, and an unset argument (DateTime.MinValue) is
    ''' passed as it is.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

    ''' <summary>
    ''' Adds the null test on Creat_DT with no conditions.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Equals for Mod_DT. Unparseable text such as "n/a" adds nothing,
    ''' and a date-only string becomes that day at midnight.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Same default of True as the Creat_DT overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Worked case: with a parseable start and EndValue Nothing, the Between branch is skipped
    ''' because IsDate(Nothing) is False. Mod_DT equal to the start is added instead, with TruncDate
    ''' taken from TruncDateField. A blank start returns without adding anything.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim DataQueryCriteriaT As GalriVik.DataQueryCriteria
				DataQueryCriteriaT = m_DataQuery.NewQueryCriteria
				DataQueryCriteriaT.colname = "Mod_DT"
				DataQueryCriteriaT.value = CDate(StartValue)
				DataQueryCriteriaT.Endvalue = CDate(EndValue)
				DataQueryCriteriaT.op = GalriVik.DataqueryOps.Between
				DataQueryCriteriaT.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim DataQueryCriteriaT As GalriVik.DataQueryCriteria
				DataQueryCriteriaT = m_DataQuery.NewQueryCriteria
				DataQueryCriteriaT.colname = "Mod_DT"
				DataQueryCriteriaT.value = CDate(StartValue)
				DataQueryCriteriaT.op = GalriVik.DataqueryOps._Equals
                DataQueryCriteriaT.TruncDate = TruncDateField
                DataQueryCriteriaT.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Single-day form for Mod_DT: an equality with TruncDate forced to True and the type labelled
    ''' "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim DataQueryCriteriaT As GalriVik.DataQueryCriteria
			DataQueryCriteriaT = m_DataQuery.NewQueryCriteria
			DataQueryCriteriaT.colname = "Mod_DT"
			DataQueryCriteriaT.value = CDate(value)
			DataQueryCriteriaT.op = GalriVik.DataqueryOps._Equals
			DataQueryCriteriaT.TruncDate = True
			DataQueryCriteriaT.DataType = "DateTime"
		End If
	End Sub

    ''' <summary>
    ''' No input check, so each call appends a Mod_DT &gt; value criterion, even for a default
    ''' DateTime.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

    ''' <summary>
    ''' Adds the null test on Mod_DT with no conditions.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Plain exact match on Mod_BY; blank input is ignored and the untrimmed value is passed on.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Same guard, with the Contains operator and the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Mod_BY with the same guard and flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Mod_BY with the same guard and flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' A QueryOption of Nothing compares equal to String.Empty in VB, so it falls into the
	''' exact-match branch just as "" does.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Mod_BY with no conditions.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Any non-blank text is accepted. Nothing limits the value to particular letters, so "Yes" is
    ''' passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' The Contains, StartsWith and EndsWith forms on this column follow the name-column pattern,
    ''' including the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Activ_YN with the usual guard and flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Activ_YN with the usual guard and flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on Activ_YN carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' The code chooses the operator, not the value: ("Y", "C") adds a Contains criterion on
	''' Activ_YN for "Y", and ("Y", "X") adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Activ_YN with no conditions.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Exact match on Sale_YN; any non-blank text is accepted.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Contains on Sale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Sale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Sale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Sale_YN_Equals only by the True flag.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same routing as the other option-code setters; an empty or Nothing code gives the plain
	''' exact match.
	''' </summary>
	Public Sub SetWhere_Sale_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Sale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Sale_YN with no conditions.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_IsNull()
		m_DataQuery.AddCriteria("Sale_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Exact match without the True flag. The input is passed with any surrounding spaces it had,
    ''' because only the emptiness check trims.
    ''' </summary>
    Public Sub SetWhere_Location_Barcode_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Contains on Location_Barcode_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Location_Barcode_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Location_Barcode_TX, carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Location_Barcode_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Location_Barcode_TX, carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Location_Barcode_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on Location_Barcode_TX carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Location_Barcode_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' For example, ("123", "EW") adds an EndsWith criterion on Location_Barcode_TX, while ("   ",
	''' "C") adds nothing because the value is blank.
	''' </summary>
	Public Sub SetWhere_Location_Barcode_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Location_Barcode_TX with no conditions.
    ''' </summary>
    Public Sub SetWhere_Location_Barcode_TX_IsNull()
		m_DataQuery.AddCriteria("Location_Barcode_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Plain exact match on Warehouse_Name_TX; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Contains on Warehouse_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Warehouse_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Warehouse_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the plain Equals form only by the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same code table as the other text columns: "C", "E" or empty, "SW", "EW" and "ENC"; any
	''' other code adds nothing.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Warehouse_Name_TX with no conditions.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Zero is treated as no filter here too, so this method cannot select rows whose default
    ''' location ID is zero. The IsNull setter below selects rows where the column is null.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Accepts zero and negatives, and passes the unconverted string labelled "Decimal".
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Default_Warehouse_Location_ID with no conditions.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_IsNull()
		m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Example: "4" adds Loc_Bin_ID = 4 as a Decimal, while "0" and "x" are ignored.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Loc_Bin_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' "0" adds Loc_Bin_ID &gt; 0, which differs from the Equals form, where zero is skipped.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Loc_Bin_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

    ''' <summary>
    ''' Opposite of SetWhere_Loc_Bin_ID_IsNotNull at the top, which builds its criterion through
    ''' NewQueryCriteria instead of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_ID_IsNull()
		m_DataQuery.AddCriteria("Loc_Bin_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Plain exact match on Loc_Bin_Name_TX; the value is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Contains on Loc_Bin_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Loc_Bin_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Loc_Bin_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on Loc_Bin_Name_TX carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same routing table; a Nothing code gives the plain exact match.
	''' </summary>
	Public Sub SetWhere_Loc_Bin_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Loc_Bin_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Loc_Bin_Name_TX with no conditions.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Loc_Bin_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Codes go through the same text path as names, so a code with trailing spaces is passed on
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Bin_Type_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Contains on Ref_Bin_Type_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Bin_Type_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Ref_Bin_Type_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Bin_Type_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Ref_Bin_Type_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Bin_Type_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on Ref_Bin_Type_CD carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Bin_Type_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same code table as the other text setters; an unknown code leaves the query unchanged.
	''' </summary>
	Public Sub SetWhere_Ref_Bin_Type_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Ref_Bin_Type_CD with no conditions.
    ''' </summary>
    Public Sub SetWhere_Ref_Bin_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Bin_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Non-zero numeric input only: "9" adds Loc_Row_ID = 9, and "0" or blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Loc_Row_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Passes the raw string with the "Decimal" label, and accepts zero.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Loc_Row_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

    ''' <summary>
    ''' Using this together with SetWhere_Loc_Row_ID_IsNotNull puts opposite tests on the same
    ''' column in one query.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_ID_IsNull()
		m_DataQuery.AddCriteria("Loc_Row_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Plain exact match on Loc_Row_Name_TX; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Contains on Loc_Row_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Loc_Row_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Loc_Row_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on Loc_Row_Name_TX carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same routing table; "ENC" is the only code that reaches the flagged exact match.
	''' </summary>
	Public Sub SetWhere_Loc_Row_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Loc_Row_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Loc_Row_Name_TX with no conditions.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Loc_Row_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Non-zero numeric input only; "0.0" gives CDbl 0 and is skipped like "0".
    ''' </summary>
    Public Sub SetWhere_Loc_Level_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Loc_Level_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Accepts zero and passes the unconverted string.
    ''' </summary>
    Public Sub SetWhere_Loc_Level_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Loc_Level_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

    ''' <summary>
    ''' Opposite of SetWhere_Loc_Level_ID_IsNotNull, added through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Loc_Level_ID_IsNull()
		m_DataQuery.AddCriteria("Loc_Level_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Plain exact match on Loc_Level_Name_TX; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Loc_Level_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Contains on Loc_Level_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Level_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Loc_Level_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Level_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Loc_Level_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Level_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on Loc_Level_Name_TX carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_Level_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same routing table; a blank value adds nothing regardless of the code.
	''' </summary>
	Public Sub SetWhere_Loc_Level_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Loc_Level_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Loc_Level_Name_TX with no conditions.
    ''' </summary>
    Public Sub SetWhere_Loc_Level_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Loc_Level_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Plain exact match on Ref_Warehouse_Loc_Type_CD; the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Contains on Ref_Warehouse_Loc_Type_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Ref_Warehouse_Loc_Type_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Ref_Warehouse_Loc_Type_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on Ref_Warehouse_Loc_Type_CD carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same code table as every other text column; an unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Ref_Warehouse_Loc_Type_CD with no conditions.
    ''' </summary>
    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

    ''' <summary>
    ''' Plain exact match on Warehouse_Loc_Type_Name_TX; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Loc_Type_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

    ''' <summary>
    ''' Contains on Warehouse_Loc_Type_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Loc_Type_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Warehouse_Loc_Type_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Loc_Type_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Warehouse_Loc_Type_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Loc_Type_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on Warehouse_Loc_Type_Name_TX carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Loc_Type_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same routing: "C", "E" or empty, "SW", "EW", "ENC"; any other code leaves the query
	''' unchanged.
	''' </summary>
	Public Sub SetWhere_Warehouse_Loc_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Adds the null test on Warehouse_Loc_Type_Name_TX with no conditions.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Loc_Type_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Loc_Type_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

End Class
