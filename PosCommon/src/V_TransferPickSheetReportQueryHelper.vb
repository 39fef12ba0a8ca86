' Builds the filter criteria for a transfer pick sheet report query. Each public SetWhere_ method
' turns one caller-supplied value into a criterion on one view column and hands it to the query
' object inherited from GalriVik.BaseQueryHelper. Most methods call m_DataQuery.AddCriteria with a
' column name, a value, a type tag ("Decimal", "String" or "DateTime") and an operator. The list,
' range, date-truncation and Wholesale methods instead get a DataQueryCriteria from
' NewQueryCriteria and set its fields directly. Guards run first and quietly skip the filter on
' Nothing, blank or unparseable input, so callers can pass raw form text for every field and only
' filled-in fields produce criteria. The class keeps no state of its own, and no method here runs
' or clears the query.
Imports GalriVik.DataObjectCore
''' <summary>
'''	<para>Query helper class for the transfer pick sheet report view. Use this class to set your
'''	criteria for the Query.</para>
''' </summary>
Public Class V_TransferPickSheetReportQueryHelper
	Inherits GalriVik.BaseQueryHelper

#Region "Public Methods"
	''' <summary>
	''' Only forwards to the BaseQueryHelper constructor. The class declares no fields, so
	''' m_DataQuery and DataQuery used by every method below are inherited members.
	''' </summary>
	Public Sub New()
		MyBase.New()
	End Sub

#End Region

#Region "SetWhere_Wholesale_YN_Is_N_Or_NULL "
    ''' <summary>
    ''' Builds a two-criterion pair on Wholesale_YN, an IsNull test and an equality test against
    ''' "N", obtained through the DataQuery property rather than m_DataQuery. Neither criterion is
    ''' passed to AddCriteria; both are configured in place on the objects NewQueryCriteria returns.
    ''' It takes no input and has no guard, so each call repeats the whole pair.
    ''' </summary>
    Public Sub SetWhere_WholeSale_YN_Is_N_Or_NULL()
        ' The first criterion of the pair carries the IsNull operator, the _Or condition and
        ' StartParen. It sets no value because a null test has nothing to compare against.
        Dim QC_Cust_Name_1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        QC_Cust_Name_1.colname = "Wholesale_YN"
        QC_Cust_Name_1.op = GalriVik.DataqueryOps.IsNull
        QC_Cust_Name_1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
        QC_Cust_Name_1.StartParen = True
        ' The second criterion holds the literal "N" with _Equals and closes the pair with
        ' EndParen. Keep StartParen on the first and EndParen here matched; changing one without
        ' the other leaves the flags unbalanced.
        Dim QC_Cust_Name_2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        QC_Cust_Name_2.colname = "Wholesale_YN"
        QC_Cust_Name_2.value = "N"
        QC_Cust_Name_2.op = GalriVik.DataqueryOps._Equals
        QC_Cust_Name_2.EndParen = True
    End Sub
#End Region

#Region "Transfer_Dtl_ID"

	''' <summary>
	''' The guards run in a fixed order: Nothing, then blank after trimming, then IsNumeric, then
	''' zero. Only input that clears all four reaches AddCriteria. For example, "12" produces
	''' Transfer_Dtl_ID = 12, while "", "abc" and "0" each return without adding anything.
	''' </summary>
	Public Sub SetWhere_Transfer_Dtl_ID_Equals(value As String)
		' Nothing must be tested before Trim is called on the next line, because calling Trim on
		' Nothing would throw a NullReferenceException.
		If value Is Nothing Then Exit Sub
		' Whitespace-only input such as "   " trims to empty and returns. The trimmed copy is used
		' only for this test; later checks and the conversion see the original text.
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Zero counts as "no filter". "0", "0.0" and "-0" all give CDbl 0 and return, so this
		' method can never select rows where Transfer_Dtl_ID equals zero.
		If CDbl(value) = 0 Then Exit Sub
		' CDec converts the text, so the criterion value is a Decimal and matches the "Decimal"
		' type tag passed alongside it.
		Me.m_DataQuery.AddCriteria("Transfer_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Shares the Nothing, blank and numeric guards but has no zero check. "0" therefore adds
	''' Transfer_Dtl_ID &gt; 0, and a negative such as "-3" adds Transfer_Dtl_ID &gt; -3.
	''' </summary>
	Public Sub SetWhere_Transfer_Dtl_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' The original string, not a CDec result, is passed as the value, still tagged "Decimal".
		' Any conversion of the text is left to AddCriteria.
		Me.m_DataQuery.AddCriteria("Transfer_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' The values list must not be Nothing, because Count is read without a check and would throw a
	''' NullReferenceException. An empty list adds no criterion.
	''' </summary>
	Public Sub SetWhere_Transfer_Dtl_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            ' The criterion comes from the DataQuery property's NewQueryCriteria and is configured
            ' in place. No AddCriteria call follows, and no DataType is assigned here.
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Transfer_Dtl_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            ' The list is assigned as given. Entries are not trimmed, tested with IsNumeric or
            ' converted to Decimal, so "5", " 5" and "x" all pass through unchanged.
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Takes no input and has no guard, so each call makes exactly one AddCriteria call. The value
	''' argument is empty; the IsNull operator and the "Decimal" tag carry the test.
	''' </summary>
	Public Sub SetWhere_Transfer_Dtl_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Transfer_Dtl_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' The same call shape as IsNull except for the operator. Nothing in this class stops a caller
	''' from adding both IsNull and IsNotNull on the same column.
	''' </summary>
	Public Sub SetWhere_Transfer_Dtl_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Transfer_Dtl_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Transfer_ID"

	''' <summary>
	''' Same guard sequence as the Transfer_Dtl_ID filter. "  " fails the trimmed-blank test, "abc"
	''' fails IsNumeric and "0" fails the zero test, while "3" adds Transfer_ID = 3 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Transfer_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' CDbl is used only for the zero comparison. The value sent on is a separate CDec
		' conversion of the same text.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Transfer_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Negative input clears every guard here, so "-1" adds Transfer_ID &gt; -1. Unlike Equals, "0"
	''' is also accepted and adds Transfer_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Transfer_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Transfer_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Use this to match several transfers at once. Because entries skip the zero guard, a list
	''' holding "0" keeps a zero value that SetWhere_Transfer_ID_Equals would drop.
	''' </summary>
	Public Sub SetWhere_Transfer_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Transfer_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds a null test on Transfer_ID with an empty value and the "Decimal" tag. It has no
	''' parameters, so it cannot be skipped by input the way the value filters can.
	''' </summary>
	Public Sub SetWhere_Transfer_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Transfer_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Transfer_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Transfer_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Item_ID"

	''' <summary>
	''' The numeric guards do not require a whole number. "25.5" passes IsNumeric, and CDbl 25.5 is
	''' not zero, so Item_ID = 25.5 is added as a Decimal.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' This zero test is the only one that separates Equals from GreaterThan in what input each
		' accepts. Blank, Nothing and non-numeric text are rejected by both.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' A blank string returns at the trimmed test before IsNumeric runs, so "" never reaches
	''' AddCriteria. "7" adds Item_ID &gt; 7 with the text "7" as the value.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Only the column name "Item_ID" differs from the other list filters. It must match the view's
	''' column text exactly, since nothing checks it against the view here.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Item_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds an Item_ID null test. Like the other IsNull filters, it passes an empty value and
	''' relies on the operator alone.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' The IsNotNull counterpart for Item_ID. It is unconditional, so each call adds one more
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Qty_NR"

	''' <summary>
	''' A zero quantity cannot be selected here because CDbl("0") = 0 returns. To match zero, use
	''' IN_List with "0", which applies no zero guard.
	''' </summary>
	Public Sub SetWhere_Qty_NR_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Decimal input such as "2.5" is kept exactly by CDec, giving Qty_NR = 2.5. No rounding to
		' whole units happens in this class.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Passing "0" selects quantities above zero, because only the Equals variant tests for zero.
	''' The text is forwarded unconverted with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Qty_NR_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Requires a non-Nothing list. Entries such as "1", "2" and "3" become the InQuery values on
	''' Qty_NR exactly as written.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Qty_NR"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds a Qty_NR null test. Its value is empty and its type tag is "Decimal", matching the
	''' column's other filters.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Qty_NR IsNotNull with no input and no guard.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IsNotNull()
		Me.m_DataQuery.AddCriteria("Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Source_Location_ID"

	''' <summary>
	''' Filters one source location by ID. Input is gated by Nothing, blank, non-numeric and zero
	''' checks in that order, and "14" becomes the Decimal 14.
	''' </summary>
	Public Sub SetWhere_Source_Location_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Location ID 0 is treated as "nothing chosen" and adds no filter. A caller that passes
		' the default of an empty selection therefore leaves Source_Location_ID unfiltered.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Accepts any numeric text including "0" and negatives, and passes the text itself rather than
	''' a converted Decimal.
	''' </summary>
	Public Sub SetWhere_Source_Location_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Builds an InQuery criterion on Source_Location_ID from the caller's strings. An empty list
	''' adds nothing, and a Nothing list throws when Count is read.
	''' </summary>
	Public Sub SetWhere_Source_Location_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Source_Location_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds the Source_Location_ID null test. Being parameterless, it always adds its criterion
	''' when called.
	''' </summary>
	Public Sub SetWhere_Source_Location_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Source_Location_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' The IsNotNull counterpart for Source_Location_ID.
	''' </summary>
	Public Sub SetWhere_Source_Location_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Source_Location_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Destination_Location_ID"

	''' <summary>
	''' Destination-side counterpart of the source location filter, with identical guards. Setting
	''' both with the same ID adds two independent equality criteria, one per column.
	''' </summary>
	Public Sub SetWhere_Destination_Location_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' "0.00" trims to non-empty, passes IsNumeric and then returns here because CDbl gives 0.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Destination_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' "5" adds Destination_Location_ID &gt; 5 with the string "5" as the value and the "Decimal"
	''' tag.
	''' </summary>
	Public Sub SetWhere_Destination_Location_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Destination_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Entries are not validated, so a non-numeric string in the list reaches the criterion's
	''' StaticInValues for this decimal column unchanged.
	''' </summary>
	Public Sub SetWhere_Destination_Location_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Destination_Location_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Destination_Location_ID IsNull. It takes no input and cannot be skipped by a guard.
	''' </summary>
	Public Sub SetWhere_Destination_Location_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Destination_Location_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Destination_Location_ID IsNotNull, also unconditionally.
	''' </summary>
	Public Sub SetWhere_Destination_Location_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Destination_Location_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Creat_DT"

	''' <summary>
	''' IsDate and CDate parse with the current culture's rules. The same text can give different
	''' dates, or fail, on machines with different regional settings. No truncation flag is passed,
	''' unlike SetWhere_Creat_DT_DateTrunc.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		' Text that is not a recognizable date returns quietly, so a mistyped date removes the
		' filter instead of raising an error.
		If IsDate(value) = False Then Exit Sub
		' The parsed Date, not the text, is passed with the "DateTime" tag and _Equals.
		Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Two-argument overload that forwards with TruncDateField = True. Callers that omit the flag
	''' get TruncDate set on whichever criterion the three-argument version builds.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' There are three outcomes. If both strings parse as dates, one Between criterion runs from
	''' StartValue to EndValue. If only StartValue parses, an _Equals criterion is built on
	''' StartValue. If StartValue is Nothing, blank or unparseable, nothing is added, even when
	''' EndValue is a valid date.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' Only StartValue is checked for Nothing and blank. EndValue is tested solely through
		' IsDate below.
		If StartValue Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Exit Sub
		' IsDate(Nothing) returns False, so an EndValue of Nothing drops to the single-date branch
		' instead of throwing. AndAlso skips the EndValue test when StartValue fails.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			' Start and end are stored as parsed, with no check that start comes first, so
			' reversed input reaches the Between criterion unchanged.
			Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
			QC1.colname = "Creat_DT"
			QC1.value = CDate(StartValue)
			QC1.Endvalue = CDate(EndValue)
			QC1.op = GalriVik.DataqueryOps.Between
			' The Between branch sets TruncDate from the caller but assigns no DataType. The
			' single-date branch below sets both.
			QC1.TruncDate = TruncDateField
		Else
			' Reached when EndValue is blank, Nothing or not a date. StartValue alone then becomes
			' an equality test that carries the caller's truncation flag.
			If IsDate(StartValue) = True Then
				Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
				QC1.colname = "Creat_DT"
				QC1.value = CDate(StartValue)
				QC1.op = GalriVik.DataqueryOps._Equals
				QC1.TruncDate = TruncDateField
				QC1.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Builds an _Equals criterion on Creat_DT with TruncDate forced True and DataType "DateTime".
	''' It differs from SetWhere_Creat_DT_Equals only in those two settings and in building the
	''' criterion through NewQueryCriteria.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
        Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        QC1.colname = "Creat_DT"
        QC1.value = CDate(value)
        QC1.op = GalriVik.DataqueryOps._Equals
        QC1.TruncDate = True
        QC1.DataType = "DateTime"
    End Sub

	''' <summary>
	''' Takes a DateTime, so no parsing or guard runs. A VB caller passing Nothing gets
	''' DateTime.MinValue, which then becomes the lower bound.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

	''' <summary>
	''' Mirrors GreaterThan with LessThan. Calling both yields two separate bound criteria, not one
	''' Between criterion.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

	''' <summary>
	''' Adds Creat_DT IsNull with an empty value and the "DateTime" tag.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Creat_DT IsNotNull. It needs no date parsing, so culture settings do not affect it.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNotNull()
		Me.m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Creat_BY"

	''' <summary>
	''' Only Nothing and whitespace-only values are rejected. The value itself is passed untrimmed,
	''' so " abc" keeps its leading space in the comparison. Unlike EqualsNoCase, no trailing flag
	''' is passed.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains, StartsWith, EndsWith and EqualsNoCase all add a fifth argument True to
	''' AddCriteria, and only the operator differs between them. Wildcards or patterns are not added
	''' here; the raw value is passed on.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' "ab" with StartsWith passes the text "ab" and the StartsWith operator. Building any pattern
	''' from it is left to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' The same _Equals call as SetWhere_Creat_BY_Equals plus the trailing True. That argument is
	''' the only thing separating the two methods.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Maps a short option code to one of five operators: "C" Contains, "E" Equals, "SW"
	''' StartsWith, "EW" EndsWith and "ENC" EqualsNoCase. Any other code, such as "X", adds nothing.
	''' The value guards run before the option is read, so a blank value adds nothing whatever the
	''' code.
	''' </summary>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        ' A QueryOption of Nothing compares equal to String.Empty under VB's string "=", so
        ' Nothing is handled the same as "".
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Builds an InQuery criterion on Creat_BY from the caller's strings as written. Neither
	''' trimming nor the blank check applied to single values runs on the entries.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Creat_BY"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Creat_BY IsNull using the "String" tag and an empty value.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		Me.m_DataQuery.AddCriteria("Creat_BY", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Creat_BY IsNotNull. It always adds when called.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNotNull()
		Me.m_DataQuery.AddCriteria("Creat_BY", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Mod_DT"

	''' <summary>
	''' Equality on the modification date with no truncation flag. Compare with
	''' SetWhere_Mod_DT_DateTrunc, which sets TruncDate True on the same test.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		' Parsing follows the current culture, so callers handing over user-typed text depend on
		' the machine's regional settings.
		If IsDate(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards to the three-argument overload with truncation on. This is the only difference from
	''' calling it directly with True.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Same logic as the Creat_DT range, applied to Mod_DT. A valid start plus a valid end gives
	''' Between; a valid start alone gives _Equals; an invalid or blank start gives nothing.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Exit Sub
		' An unparseable EndValue such as "later" does not cancel the filter. It only downgrades
		' the Between test to an equality test on StartValue.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
			QC1.colname = "Mod_DT"
			QC1.value = CDate(StartValue)
			QC1.Endvalue = CDate(EndValue)
			QC1.op = GalriVik.DataqueryOps.Between
			' With TruncDateField False, the Between criterion is left without truncation. The
			' value and end value are the full parsed Date values.
			QC1.TruncDate = TruncDateField
		Else
			' This inner check is needed because the outer test fails whenever either string is
			' not a date. Without it, an invalid StartValue would still reach CDate and throw.
			If IsDate(StartValue) = True Then
				Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
				QC1.colname = "Mod_DT"
				QC1.value = CDate(StartValue)
				QC1.op = GalriVik.DataqueryOps._Equals
				QC1.TruncDate = TruncDateField
				QC1.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Day-level equality on Mod_DT. It always sets TruncDate True and DataType "DateTime" on a
	''' criterion obtained from m_DataQuery.NewQueryCriteria.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
        Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        QC1.colname = "Mod_DT"
        QC1.value = CDate(value)
        QC1.op = GalriVik.DataqueryOps._Equals
        QC1.TruncDate = True
        QC1.DataType = "DateTime"
    End Sub

	''' <summary>
	''' Passes the DateTime through unchanged. There is no Nothing or blank check because a DateTime
	''' parameter cannot be empty.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

	''' <summary>
	''' Adds Mod_DT &lt; value. To bound both ends without the Range method, call this together with
	''' GreaterThan.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

	''' <summary>
	''' Adds Mod_DT IsNull. Its value is empty and its tag is "DateTime".
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Mod_DT IsNotNull unconditionally.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNotNull()
		Me.m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Mod_BY"

	''' <summary>
	''' Exact match on Mod_BY with the value passed as given. Blank input is skipped, but
	''' surrounding spaces in non-blank input are kept.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Passes the Contains operator and the trailing True. A one-character value such as "a" is
	''' accepted, since the only guards are Nothing and blank.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Mod_BY with the trailing True, and the same guards as the other string filters.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' The option dispatcher for Mod_BY, using the same five codes as Creat_BY. An option in
	''' lowercase or with extra spaces, such as "c" or "C ", does not equal "C" as written, so it
	''' falls through the chain.
	''' </summary>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' A single InQuery criterion on Mod_BY. Duplicate entries in the list are not removed and are
	''' assigned as given.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Mod_BY"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Mod_BY IsNull with an empty value.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		Me.m_DataQuery.AddCriteria("Mod_BY", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Mod_BY IsNotNull with no input check.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNotNull()
		Me.m_DataQuery.AddCriteria("Mod_BY", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Activ_YN"

	''' <summary>
	''' Treats the flag column as plain text. "Y" adds Activ_YN = "Y", and no check limits the value
	''' to Y or N.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on a flag column is offered like on every text column. "Y" here matches any value
	''' holding a Y, not only an exact "Y".
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Passes "y" or "Y" unchanged with the trailing True flag. What that flag changes in the
	''' comparison is decided by AddCriteria, not here.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Dispatches on QueryOption like the other text columns. A caller passing "E" with "Y" gets
	''' the same criterion as SetWhere_Activ_YN_Equals("Y").
	''' </summary>
	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Use this with {"Y", "N"} to admit both flag values in one criterion. Rows with a NULL flag
	''' need a separate IsNull criterion.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Activ_YN"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Activ_YN IsNull, the only way in this region to target rows with no flag value.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		Me.m_DataQuery.AddCriteria("Activ_YN", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Activ_YN IsNotNull.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNotNull()
		Me.m_DataQuery.AddCriteria("Activ_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Style_TX"

	''' <summary>
	''' Exact match on style text. The guards reject Nothing and whitespace-only input, and
	''' everything else is passed untrimmed.
	''' </summary>
	Public Sub SetWhere_Style_TX_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Style_TX with the trailing True argument that the partial-match methods share.
	''' </summary>
	Public Sub SetWhere_Style_TX_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' StartsWith on Style_TX. The value is not escaped here, so any characters that AddCriteria
	''' treats specially reach it as typed.
	''' </summary>
	Public Sub SetWhere_Style_TX_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Style_TX_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Style_TX_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Style_TX dispatcher. An unrecognized code such as "X" returns without adding a criterion and
	''' without signalling an error.
	''' </summary>
	Public Sub SetWhere_Style_TX(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Style_TX. The caller's list object is assigned to StaticInValues as given.
	''' </summary>
	Public Sub SetWhere_Style_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Style_TX"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Style_TX IsNull.
	''' </summary>
	Public Sub SetWhere_Style_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Style_TX", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Style_TX IsNotNull.
	''' </summary>
	Public Sub SetWhere_Style_TX_IsNotNull()
		Me.m_DataQuery.AddCriteria("Style_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Size_TX"

	''' <summary>
	''' Exact match on size text. "10" is compared as the string "10" because the tag is "String",
	''' so it is not converted to a number.
	''' </summary>
	Public Sub SetWhere_Size_TX_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Size_TX. Because sizes are text here, "1" also matches values like "10" or "11",
	''' wherever the character appears.
	''' </summary>
	Public Sub SetWhere_Size_TX_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Size_TX_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Size_TX, with the same guard pair and trailing True as the other partial
	''' matches.
	''' </summary>
	Public Sub SetWhere_Size_TX_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Size_TX_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Size_TX dispatcher. The value guards come first, so Nothing or blank returns before
	''' QueryOption is read.
	''' </summary>
	Public Sub SetWhere_Size_TX(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' Builds an InQuery criterion on Size_TX from the caller's text list.
	''' </summary>
	Public Sub SetWhere_Size_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Size_TX"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Size_TX IsNull.
	''' </summary>
	Public Sub SetWhere_Size_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Size_TX", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Size_TX IsNotNull.
	''' </summary>
	Public Sub SetWhere_Size_TX_IsNotNull()
		Me.m_DataQuery.AddCriteria("Size_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Mfg_ID"

	''' <summary>
	''' Filters a single manufacturer ID. "0" is dropped by the zero check and "abc" by IsNumeric,
	''' while "42" adds Mfg_ID = 42 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Returning on zero means a caller can pass an unselected ID of 0 without clearing other
		' criteria or adding a filter.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Accepts "0" and forwards the text as is. This gives Mfg_ID &gt; 0, which the Equals guards
	''' would never allow.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Mfg_ID. Entries stay strings and are not checked against the numeric guards used
	''' by Equals.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Mfg_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Mfg_ID IsNull with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Mfg_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Mfg_ID IsNotNull with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Mfg_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Color_ID"

	''' <summary>
	''' Filters by colour ID with the numeric guards. Compare SetWhere_Color_Name_TX_Equals, which
	''' filters the name column as text.
	''' </summary>
	Public Sub SetWhere_Color_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' An ID of zero returns here, so Color_ID = 0 cannot be requested through this method.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' "3.7" passes IsNumeric and is sent as the text "3.7" with GreaterThan. No rounding to a
	''' whole ID takes place.
	''' </summary>
	Public Sub SetWhere_Color_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Color_ID. A Nothing list throws at Count, and an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Color_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Color_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Color_ID IsNull.
	''' </summary>
	Public Sub SetWhere_Color_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Color_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Color_ID IsNotNull.
	''' </summary>
	Public Sub SetWhere_Color_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Color_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Vendor_Name_TX"

	''' <summary>
	''' Exact vendor name match. The name is not trimmed before being passed, so "Acme " and "Acme"
	''' are different values here.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Vendor_Name_TX with the trailing True. It is a partial match on whatever text
	''' the caller typed.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' StartsWith on Vendor_Name_TX, guarded only against Nothing and blank input.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Equality with the trailing True on Vendor_Name_TX. It is reached by the dispatcher with
	''' "ENC".
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Vendor name dispatcher. "SW" with "Ac" gives the same criterion as
	''' SetWhere_Vendor_Name_TX_StartsWith("Ac").
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Vendor_Name_TX. Names in the list keep any spaces they hold.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Vendor_Name_TX"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Vendor_Name_TX IsNull.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Vendor_Name_TX IsNotNull.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Color_Name_TX"

	''' <summary>
	''' Exact match on the colour name text. This is independent of the Color_ID filters, and
	''' setting both adds two criteria.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Color_Name_TX, passing the raw value and the trailing True.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Color_Name_TX_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Color_Name_TX with the shared guard pair.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Color_Name_TX_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Colour name dispatcher. Each recognised code leads to exactly one AddCriteria call, and an
	''' unrecognised code leads to none.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Color_Name_TX built from the caller's strings.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Color_Name_TX"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Color_Name_TX IsNull.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Color_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Color_Name_TX IsNotNull.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IsNotNull()
		Me.m_DataQuery.AddCriteria("Color_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "ItemNum"

	''' <summary>
	''' Item numbers are text here, not numbers. "007" is compared as "007", with leading zeros kept
	''' and no numeric guard.
	''' </summary>
	Public Sub SetWhere_ItemNum_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on ItemNum. A fragment such as "12" matches any item number that holds it anywhere.
	''' </summary>
	Public Sub SetWhere_ItemNum_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' StartsWith on ItemNum, useful for prefix lookups; the prefix is passed untrimmed.
	''' </summary>
	Public Sub SetWhere_ItemNum_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_ItemNum_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Equality with the trailing True on ItemNum. It has the same guards as the plain Equals
	''' method.
	''' </summary>
	Public Sub SetWhere_ItemNum_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' ItemNum dispatcher. A QueryOption of Nothing is treated like "" and takes the plain Equals
	''' branch.
	''' </summary>
	Public Sub SetWhere_ItemNum(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on ItemNum. The strings are assigned as given, so "007" and "7" stay distinct
	''' entries.
	''' </summary>
	Public Sub SetWhere_ItemNum_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "ItemNum"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds ItemNum IsNull.
	''' </summary>
	Public Sub SetWhere_ItemNum_IsNull()
		Me.m_DataQuery.AddCriteria("ItemNum", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds ItemNum IsNotNull.
	''' </summary>
	Public Sub SetWhere_ItemNum_IsNotNull()
		Me.m_DataQuery.AddCriteria("ItemNum", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Ref_Unit_CD"

	''' <summary>
	''' Ref_Unit_CD is filtered as a Decimal even though its name ends in _CD. Non-numeric codes are
	''' rejected by IsNumeric and never reach AddCriteria.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' A code of 0 returns here, as with the ID columns.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards numeric text such as "2" unchanged with GreaterThan and the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Ref_Unit_CD. The list entries skip the IsNumeric check applied to single values.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Ref_Unit_CD"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Ref_Unit_CD IsNull.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IsNull()
		Me.m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Ref_Unit_CD IsNotNull.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
		Me.m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Name_TX"

	''' <summary>
	''' Exact match on Name_TX. Only Nothing and whitespace-only input are refused.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Name_TX with the trailing True shared by the partial-match methods.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' StartsWith on Name_TX, with the value passed exactly as typed.
	''' </summary>
	Public Sub SetWhere_Name_TX_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Name_TX_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Name_TX dispatcher. Because the checks run top to bottom, an option of "E" never reaches the
	''' "ENC" branch, and "ENC" reaches only its own.
	''' </summary>
	Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Name_TX built from the caller's list.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Name_TX"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Name_TX IsNull.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Name_TX IsNotNull.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNotNull()
		Me.m_DataQuery.AddCriteria("Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "SourceLocation"

	''' <summary>
	''' Matches the source location by its text column rather than by Source_Location_ID. The two
	''' are separate filters and can both be set.
	''' </summary>
	Public Sub SetWhere_SourceLocation_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on SourceLocation. A short fragment can match several locations at once.
	''' </summary>
	Public Sub SetWhere_SourceLocation_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_SourceLocation_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on SourceLocation, with the standard Nothing and blank guards.
	''' </summary>
	Public Sub SetWhere_SourceLocation_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_SourceLocation_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' SourceLocation dispatcher, using the same option codes as the other text columns.
	''' </summary>
	Public Sub SetWhere_SourceLocation(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("SourceLocation", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on SourceLocation. The text values are not cross-checked against Source_Location_ID.
	''' </summary>
	Public Sub SetWhere_SourceLocation_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "SourceLocation"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds SourceLocation IsNull.
	''' </summary>
	Public Sub SetWhere_SourceLocation_IsNull()
		Me.m_DataQuery.AddCriteria("SourceLocation", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds SourceLocation IsNotNull.
	''' </summary>
	Public Sub SetWhere_SourceLocation_IsNotNull()
		Me.m_DataQuery.AddCriteria("SourceLocation", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "DestinationLocation"

	''' <summary>
	''' Text match on the destination location name. It is paired with, but independent of, the
	''' Destination_Location_ID filters.
	''' </summary>
	Public Sub SetWhere_DestinationLocation_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on DestinationLocation, passing the caller's fragment untrimmed.
	''' </summary>
	Public Sub SetWhere_DestinationLocation_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_DestinationLocation_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on DestinationLocation.
	''' </summary>
	Public Sub SetWhere_DestinationLocation_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_DestinationLocation_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' DestinationLocation dispatcher. Blank values return before the option is examined, so "C"
	''' with "" adds nothing.
	''' </summary>
	Public Sub SetWhere_DestinationLocation(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("DestinationLocation", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on DestinationLocation from the caller's strings.
	''' </summary>
	Public Sub SetWhere_DestinationLocation_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "DestinationLocation"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds DestinationLocation IsNull.
	''' </summary>
	Public Sub SetWhere_DestinationLocation_IsNull()
		Me.m_DataQuery.AddCriteria("DestinationLocation", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds DestinationLocation IsNotNull.
	''' </summary>
	Public Sub SetWhere_DestinationLocation_IsNotNull()
		Me.m_DataQuery.AddCriteria("DestinationLocation", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Source_Warehouse_ID"

	''' <summary>
	''' Source warehouse by ID. "9" becomes Source_Warehouse_ID = 9 as a Decimal, while "", "x" and
	''' "0" add nothing.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' An ID of zero is taken as "no warehouse chosen", so this filter cannot select warehouse
		' 0.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Accepts "0", adding Source_Warehouse_ID &gt; 0, and forwards the text rather than a Decimal.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Source_Warehouse_ID. Several warehouses can be combined in one criterion.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Source_Warehouse_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Source_Warehouse_ID IsNull.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Source_Warehouse_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Source_Warehouse_ID IsNotNull.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Source_Warehouse_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Destination_Warehouse_ID"

	''' <summary>
	''' Destination warehouse by ID, with the same four guards as the source-side filter.
	''' </summary>
	Public Sub SetWhere_Destination_Warehouse_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Zero returns here, so passing the same "0" to both warehouse Equals methods adds no
		' warehouse criteria at all.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Destination_Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards numeric text for Destination_Warehouse_ID &gt; value. Negative input is allowed.
	''' </summary>
	Public Sub SetWhere_Destination_Warehouse_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Destination_Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Destination_Warehouse_ID. The list is not checked for numeric content.
	''' </summary>
	Public Sub SetWhere_Destination_Warehouse_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Destination_Warehouse_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Destination_Warehouse_ID IsNull.
	''' </summary>
	Public Sub SetWhere_Destination_Warehouse_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Destination_Warehouse_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Destination_Warehouse_ID IsNotNull.
	''' </summary>
	Public Sub SetWhere_Destination_Warehouse_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Destination_Warehouse_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Source_Location_Order_NR"

	''' <summary>
	''' Filters on an ordering number for the source location. "1" adds Source_Location_Order_NR =
	''' 1, and "0" adds nothing.
	''' </summary>
	Public Sub SetWhere_Source_Location_Order_NR_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Because of this zero check, Equals cannot select order number 0; use the list filter
		' with "0" instead.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Location_Order_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' "0" is accepted and adds Source_Location_Order_NR &gt; 0. The value stays text.
	''' </summary>
	Public Sub SetWhere_Source_Location_Order_NR_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Location_Order_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Source_Location_Order_NR with the caller's entries unchanged.
	''' </summary>
	Public Sub SetWhere_Source_Location_Order_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Source_Location_Order_NR"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Source_Location_Order_NR IsNull.
	''' </summary>
	Public Sub SetWhere_Source_Location_Order_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Source_Location_Order_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Source_Location_Order_NR IsNotNull.
	''' </summary>
	Public Sub SetWhere_Source_Location_Order_NR_IsNotNull()
		Me.m_DataQuery.AddCriteria("Source_Location_Order_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Qty_Available_Nr"

	''' <summary>
	''' Exact available quantity. "0" is skipped, so rows with nothing available cannot be chosen by
	''' this method.
	''' </summary>
	Public Sub SetWhere_Qty_Available_Nr_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' "-2" passes IsNumeric and is not zero, so negative available quantities can be matched
		' exactly.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Qty_Available_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Commonly the way to keep only positive availability is to pass "0", which adds
	''' Qty_Available_Nr &gt; 0.
	''' </summary>
	Public Sub SetWhere_Qty_Available_Nr_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Qty_Available_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Qty_Available_Nr. A list holding "0" does select zero availability, because
	''' entries are not zero-checked.
	''' </summary>
	Public Sub SetWhere_Qty_Available_Nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Qty_Available_Nr"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Qty_Available_Nr IsNull.
	''' </summary>
	Public Sub SetWhere_Qty_Available_Nr_IsNull()
		Me.m_DataQuery.AddCriteria("Qty_Available_Nr", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Qty_Available_Nr IsNotNull.
	''' </summary>
	Public Sub SetWhere_Qty_Available_Nr_IsNotNull()
		Me.m_DataQuery.AddCriteria("Qty_Available_Nr", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Dest_Current_Qty_Available_Nr"

	''' <summary>
	''' Exact match on the destination's current available quantity, with the Nothing, blank,
	''' numeric and zero guards applied in turn.
	''' </summary>
	Public Sub SetWhere_Dest_Current_Qty_Available_Nr_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' A destination quantity of zero cannot be matched here; the method returns.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dest_Current_Qty_Available_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' "10" adds Dest_Current_Qty_Available_Nr &gt; 10, with the text "10" as the value.
	''' </summary>
	Public Sub SetWhere_Dest_Current_Qty_Available_Nr_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dest_Current_Qty_Available_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Dest_Current_Qty_Available_Nr, with the list assigned as given.
	''' </summary>
	Public Sub SetWhere_Dest_Current_Qty_Available_Nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Dest_Current_Qty_Available_Nr"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Dest_Current_Qty_Available_Nr IsNull.
	''' </summary>
	Public Sub SetWhere_Dest_Current_Qty_Available_Nr_IsNull()
		Me.m_DataQuery.AddCriteria("Dest_Current_Qty_Available_Nr", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Dest_Current_Qty_Available_Nr IsNotNull.
	''' </summary>
	Public Sub SetWhere_Dest_Current_Qty_Available_Nr_IsNotNull()
		Me.m_DataQuery.AddCriteria("Dest_Current_Qty_Available_Nr", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Category_Name_TX"

	''' <summary>
	''' Exact category name. It is separate from Category_ID; both can be set and each adds its own
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Category_Name_TX with the trailing True.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Category_Name_TX_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Category_Name_TX.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Category_Name_TX_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Category name dispatcher. "SW" with "Sh" produces the same criterion as
	''' SetWhere_Category_Name_TX_StartsWith("Sh").
	''' </summary>
	Public Sub SetWhere_Category_Name_TX(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Category_Name_TX from the caller's list.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Category_Name_TX"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Category_Name_TX IsNull.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Category_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Category_Name_TX IsNotNull.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_IsNotNull()
		Me.m_DataQuery.AddCriteria("Category_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Dept_Name_TX"

	''' <summary>
	''' Exact department name, passed untrimmed after the Nothing and blank guards.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Dept_Name_TX.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Dept_Name_TX_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Dept_Name_TX.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Department name dispatcher. An unrecognised option leaves the query without a
	''' department-name criterion.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Dept_Name_TX.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Dept_Name_TX"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Dept_Name_TX IsNull.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Dept_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Dept_Name_TX IsNotNull.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_IsNotNull()
		Me.m_DataQuery.AddCriteria("Dept_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Category_ID"

	''' <summary>
	''' Category by ID. "4" becomes Category_ID = 4 as a Decimal, and "0" is treated as no
	''' selection.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' This zero check lets an unselected category passed as 0 leave the query unfiltered by
		' category.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards numeric text for Category_ID &gt; value, with no zero check.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Category_ID, with entries kept as strings.
	''' </summary>
	Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Category_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Category_ID IsNull.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Category_ID IsNotNull.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Dept_ID"

	''' <summary>
	''' Department by ID, following the same guard order as the other ID filters.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Department 0 cannot be selected through Equals.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards the numeric text for Dept_ID &gt; value.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Dept_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Dept_ID IsNull.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Dept_ID IsNotNull.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "SubCategory_Name_Tx"

	''' <summary>
	''' Exact subcategory name. Note the column is spelled "SubCategory_Name_Tx", in mixed case, and
	''' must stay exactly so.
	''' </summary>
	Public Sub SetWhere_SubCategory_Name_Tx_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on SubCategory_Name_Tx.
	''' </summary>
	Public Sub SetWhere_SubCategory_Name_Tx_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_SubCategory_Name_Tx_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on SubCategory_Name_Tx.
	''' </summary>
	Public Sub SetWhere_SubCategory_Name_Tx_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_SubCategory_Name_Tx_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Subcategory name dispatcher, with the same option codes as the other text columns.
	''' </summary>
	Public Sub SetWhere_SubCategory_Name_Tx(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on SubCategory_Name_Tx.
	''' </summary>
	Public Sub SetWhere_SubCategory_Name_Tx_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "SubCategory_Name_Tx"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds SubCategory_Name_Tx IsNull.
	''' </summary>
	Public Sub SetWhere_SubCategory_Name_Tx_IsNull()
		Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds SubCategory_Name_Tx IsNotNull.
	''' </summary>
	Public Sub SetWhere_SubCategory_Name_Tx_IsNotNull()
		Me.m_DataQuery.AddCriteria("SubCategory_Name_Tx", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Sub_Category_ID"

	''' <summary>
	''' Subcategory by ID. The column name "Sub_Category_ID" uses an underscore, unlike the name
	''' column "SubCategory_Name_Tx".
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Subcategory 0 returns without a filter.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards numeric text for Sub_Category_ID &gt; value.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Sub_Category_ID.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Sub_Category_ID"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Sub_Category_ID IsNull.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Sub_Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Sub_Category_ID IsNotNull.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNotNull()
		Me.m_DataQuery.AddCriteria("Sub_Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Sell_Price_Nr"

	''' <summary>
	''' Exact sell price. "19.99" passes IsNumeric, CDbl 19.99 is not zero, and CDec 19.99 is sent
	''' with _Equals.
	''' </summary>
	Public Sub SetWhere_Sell_Price_Nr_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' A price of zero returns here, so free items cannot be matched by this method.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Sell_Price_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Passing "0" adds Sell_Price_Nr &gt; 0, which excludes zero-priced rows.
	''' </summary>
	Public Sub SetWhere_Sell_Price_Nr_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Sell_Price_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Sell_Price_Nr. Prices in the list stay text, so "19.9" and "19.90" are distinct
	''' entries here.
	''' </summary>
	Public Sub SetWhere_Sell_Price_Nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Sell_Price_Nr"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Sell_Price_Nr IsNull.
	''' </summary>
	Public Sub SetWhere_Sell_Price_Nr_IsNull()
		Me.m_DataQuery.AddCriteria("Sell_Price_Nr", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Sell_Price_Nr IsNotNull.
	''' </summary>
	Public Sub SetWhere_Sell_Price_Nr_IsNotNull()
		Me.m_DataQuery.AddCriteria("Sell_Price_Nr", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Exp_DT"

	''' <summary>
	''' Exact match on Exp_DT from culture-parsed text, with no truncation flag. Unparseable text
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_Exp_DT_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Exp_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards to the three-argument Exp_DT range with truncation on.
	''' </summary>
	Public Sub SetWhere_Exp_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Exp_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Exp_DT range with the same three outcomes as the other date columns: Between, single-date
	''' _Equals, or nothing when the start is invalid.
	''' </summary>
	Public Sub SetWhere_Exp_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Exit Sub
		' Both strings must parse for the Between branch. A valid EndValue with a blank StartValue
		' has already returned above.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
			QC1.colname = "Exp_DT"
			QC1.value = CDate(StartValue)
			QC1.Endvalue = CDate(EndValue)
			QC1.op = GalriVik.DataqueryOps.Between
			QC1.TruncDate = TruncDateField
		Else
			' Guards CDate on the next line. Without this test, an unparseable StartValue would
			' throw instead of being ignored.
			If IsDate(StartValue) = True Then
				Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
				QC1.colname = "Exp_DT"
				QC1.value = CDate(StartValue)
				QC1.op = GalriVik.DataqueryOps._Equals
				QC1.TruncDate = TruncDateField
				QC1.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Forces TruncDate True on an Exp_DT equality criterion. The flag cannot be turned off here;
	''' use the Range overload with False for that.
	''' </summary>
	Public Sub SetWhere_Exp_DT_DateTrunc(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
        Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        QC1.colname = "Exp_DT"
        QC1.value = CDate(value)
        QC1.op = GalriVik.DataqueryOps._Equals
        QC1.TruncDate = True
        QC1.DataType = "DateTime"
    End Sub

	''' <summary>
	''' Adds Exp_DT &gt; value with no checks on the DateTime.
	''' </summary>
	Public Sub SetWhere_Exp_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Exp_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

	''' <summary>
	''' Adds Exp_DT &lt; value with no checks on the DateTime.
	''' </summary>
	Public Sub SetWhere_Exp_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Exp_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

	''' <summary>
	''' Adds Exp_DT IsNull.
	''' </summary>
	Public Sub SetWhere_Exp_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Exp_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Exp_DT IsNotNull.
	''' </summary>
	Public Sub SetWhere_Exp_DT_IsNotNull()
		Me.m_DataQuery.AddCriteria("Exp_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Discount_DT"

	''' <summary>
	''' Exact Discount_DT from parsed text. The date parsing follows the current culture.
	''' </summary>
	Public Sub SetWhere_Discount_DT_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Discount_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Shorthand for the Discount_DT range with TruncDateField True.
	''' </summary>
	Public Sub SetWhere_Discount_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Discount_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Discount_DT range. Only the single-date branch sets DataType "DateTime"; the Between branch
	''' leaves it unset.
	''' </summary>
	Public Sub SetWhere_Discount_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Exit Sub
		' If EndValue parses but StartValue does not, the outer test fails and the inner
		' IsDate(StartValue) fails too, so nothing is added.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
			QC1.colname = "Discount_DT"
			QC1.value = CDate(StartValue)
			QC1.Endvalue = CDate(EndValue)
			QC1.op = GalriVik.DataqueryOps.Between
			QC1.TruncDate = TruncDateField
		Else
			' Reached with a valid StartValue and a missing or invalid EndValue. It gives an
			' equality test on StartValue alone.
			If IsDate(StartValue) = True Then
				Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
				QC1.colname = "Discount_DT"
				QC1.value = CDate(StartValue)
				QC1.op = GalriVik.DataqueryOps._Equals
				QC1.TruncDate = TruncDateField
				QC1.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Discount_DT equality with TruncDate forced True.
	''' </summary>
	Public Sub SetWhere_Discount_DT_DateTrunc(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
        Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        QC1.colname = "Discount_DT"
        QC1.value = CDate(value)
        QC1.op = GalriVik.DataqueryOps._Equals
        QC1.TruncDate = True
        QC1.DataType = "DateTime"
    End Sub

	''' <summary>
	''' Adds Discount_DT &gt; value without validation.
	''' </summary>
	Public Sub SetWhere_Discount_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

	''' <summary>
	''' Adds Discount_DT &lt; value without validation.
	''' </summary>
	Public Sub SetWhere_Discount_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

	''' <summary>
	''' Adds Discount_DT IsNull.
	''' </summary>
	Public Sub SetWhere_Discount_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Discount_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Discount_DT IsNotNull.
	''' </summary>
	Public Sub SetWhere_Discount_DT_IsNotNull()
		Me.m_DataQuery.AddCriteria("Discount_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Last_Sellable_DT"

	''' <summary>
	''' Exact Last_Sellable_DT from parsed text, with no TruncDate flag set.
	''' </summary>
	Public Sub SetWhere_Last_Sellable_DT_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Last_Sellable_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards with truncation on to the three-argument Last_Sellable_DT range.
	''' </summary>
	Public Sub SetWhere_Last_Sellable_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Last_Sellable_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Last_Sellable_DT range, with the same branching as the other date ranges in this class.
	''' </summary>
	Public Sub SetWhere_Last_Sellable_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Exit Sub
		' AndAlso stops evaluation once StartValue fails IsDate, so EndValue is never parsed in
		' that case.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
			QC1.colname = "Last_Sellable_DT"
			QC1.value = CDate(StartValue)
			QC1.Endvalue = CDate(EndValue)
			QC1.op = GalriVik.DataqueryOps.Between
			QC1.TruncDate = TruncDateField
		Else
			' Single-date fallback for Last_Sellable_DT when no usable EndValue is given.
			If IsDate(StartValue) = True Then
				Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
				QC1.colname = "Last_Sellable_DT"
				QC1.value = CDate(StartValue)
				QC1.op = GalriVik.DataqueryOps._Equals
				QC1.TruncDate = TruncDateField
				QC1.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Last_Sellable_DT equality with TruncDate True and DataType "DateTime".
	''' </summary>
	Public Sub SetWhere_Last_Sellable_DT_DateTrunc(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
        Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        QC1.colname = "Last_Sellable_DT"
        QC1.value = CDate(value)
        QC1.op = GalriVik.DataqueryOps._Equals
        QC1.TruncDate = True
        QC1.DataType = "DateTime"
    End Sub

	''' <summary>
	''' Adds Last_Sellable_DT &gt; value.
	''' </summary>
	Public Sub SetWhere_Last_Sellable_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

	''' <summary>
	''' Adds Last_Sellable_DT &lt; value.
	''' </summary>
	Public Sub SetWhere_Last_Sellable_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

	''' <summary>
	''' Adds Last_Sellable_DT IsNull.
	''' </summary>
	Public Sub SetWhere_Last_Sellable_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Last_Sellable_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Last_Sellable_DT IsNotNull.
	''' </summary>
	Public Sub SetWhere_Last_Sellable_DT_IsNotNull()
		Me.m_DataQuery.AddCriteria("Last_Sellable_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Source_Warehouse"

	''' <summary>
	''' Text match on the source warehouse name, separate from the numeric Source_Warehouse_ID
	''' filter.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Source_Warehouse, passing the fragment as typed.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Source_Warehouse_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Source_Warehouse.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Source_Warehouse_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Source_Warehouse dispatcher. "ENC" gives the _Equals call with the trailing True.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Source_Warehouse", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Source_Warehouse.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Source_Warehouse"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Source_Warehouse IsNull.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_IsNull()
		Me.m_DataQuery.AddCriteria("Source_Warehouse", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Source_Warehouse IsNotNull.
	''' </summary>
	Public Sub SetWhere_Source_Warehouse_IsNotNull()
		Me.m_DataQuery.AddCriteria("Source_Warehouse", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Dest_Warehouse"

	''' <summary>
	''' Text match on the destination warehouse name. The column is spelled "Dest_Warehouse", not
	''' "Destination_Warehouse".
	''' </summary>
	Public Sub SetWhere_Dest_Warehouse_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Dest_Warehouse.
	''' </summary>
	Public Sub SetWhere_Dest_Warehouse_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Dest_Warehouse_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Dest_Warehouse.
	''' </summary>
	Public Sub SetWhere_Dest_Warehouse_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Dest_Warehouse_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Dest_Warehouse dispatcher. Value guards run before the option chain.
	''' </summary>
	Public Sub SetWhere_Dest_Warehouse(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Dest_Warehouse.
	''' </summary>
	Public Sub SetWhere_Dest_Warehouse_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Dest_Warehouse"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Dest_Warehouse IsNull.
	''' </summary>
	Public Sub SetWhere_Dest_Warehouse_IsNull()
		Me.m_DataQuery.AddCriteria("Dest_Warehouse", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Dest_Warehouse IsNotNull.
	''' </summary>
	Public Sub SetWhere_Dest_Warehouse_IsNotNull()
		Me.m_DataQuery.AddCriteria("Dest_Warehouse", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Cost_NR"

	''' <summary>
	''' Exact cost. "4.50" becomes the Decimal 4.50, and "0" is skipped by the zero check.
	''' </summary>
	Public Sub SetWhere_Cost_NR_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Zero-cost rows cannot be chosen by this Equals method.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' "0" is accepted and adds Cost_NR &gt; 0, forwarded as text.
	''' </summary>
	Public Sub SetWhere_Cost_NR_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Cost_NR.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Cost_NR"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Cost_NR IsNull.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Cost_NR IsNotNull.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IsNotNull()
		Me.m_DataQuery.AddCriteria("Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "order_qty_nr"

	''' <summary>
	''' The column name is all lower case, "order_qty_nr", and is passed exactly as written. The
	''' usual numeric guards apply.
	''' </summary>
	Public Sub SetWhere_order_qty_nr_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' An order quantity of zero returns without a filter.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("order_qty_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards numeric text for order_qty_nr &gt; value.
	''' </summary>
	Public Sub SetWhere_order_qty_nr_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("order_qty_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on order_qty_nr.
	''' </summary>
	Public Sub SetWhere_order_qty_nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "order_qty_nr"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds order_qty_nr IsNull.
	''' </summary>
	Public Sub SetWhere_order_qty_nr_IsNull()
		Me.m_DataQuery.AddCriteria("order_qty_nr", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds order_qty_nr IsNotNull.
	''' </summary>
	Public Sub SetWhere_order_qty_nr_IsNotNull()
		Me.m_DataQuery.AddCriteria("order_qty_nr", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Special_Price_NR"

	''' <summary>
	''' Exact special price. "0" is skipped, so a zero special price cannot be selected here.
	''' </summary>
	Public Sub SetWhere_Special_Price_NR_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' The zero test uses CDbl, so "0.000" also counts as zero and returns.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Special_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards numeric text for Special_Price_NR &gt; value.
	''' </summary>
	Public Sub SetWhere_Special_Price_NR_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Special_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Special_Price_NR.
	''' </summary>
	Public Sub SetWhere_Special_Price_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Special_Price_NR"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Special_Price_NR IsNull.
	''' </summary>
	Public Sub SetWhere_Special_Price_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Special_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Special_Price_NR IsNotNull.
	''' </summary>
	Public Sub SetWhere_Special_Price_NR_IsNotNull()
		Me.m_DataQuery.AddCriteria("Special_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Wholesale_YN"

	''' <summary>
	''' Equals("N") adds only the equality test. SetWhere_WholeSale_YN_Is_N_Or_NULL at the top of
	''' the class adds an IsNull criterion beside it.
	''' </summary>
	Public Sub SetWhere_Wholesale_YN_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Wholesale_YN with the trailing True.
	''' </summary>
	Public Sub SetWhere_Wholesale_YN_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Wholesale_YN_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Wholesale_YN.
	''' </summary>
	Public Sub SetWhere_Wholesale_YN_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Wholesale_YN_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Wholesale_YN dispatcher, sharing option codes with the other text columns.
	''' </summary>
	Public Sub SetWhere_Wholesale_YN(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Wholesale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Wholesale_YN. A list of {"N"} does not add the IsNull test that the combined
	''' method adds.
	''' </summary>
	Public Sub SetWhere_Wholesale_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Wholesale_YN"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Wholesale_YN IsNull on its own, without the "N" equality.
	''' </summary>
	Public Sub SetWhere_Wholesale_YN_IsNull()
		Me.m_DataQuery.AddCriteria("Wholesale_YN", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Wholesale_YN IsNotNull.
	''' </summary>
	Public Sub SetWhere_Wholesale_YN_IsNotNull()
		Me.m_DataQuery.AddCriteria("Wholesale_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Ordered_NR"

	''' <summary>
	''' Exact Ordered_NR, with Nothing, blank, non-numeric and zero input skipped.
	''' </summary>
	Public Sub SetWhere_Ordered_NR_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' Zero returns here, so Ordered_NR = 0 cannot be requested.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Ordered_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Passing "0" gives Ordered_NR &gt; 0, with the text forwarded.
	''' </summary>
	Public Sub SetWhere_Ordered_NR_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Ordered_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Ordered_NR.
	''' </summary>
	Public Sub SetWhere_Ordered_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Ordered_NR"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Ordered_NR IsNull.
	''' </summary>
	Public Sub SetWhere_Ordered_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Ordered_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Ordered_NR IsNotNull.
	''' </summary>
	Public Sub SetWhere_Ordered_NR_IsNotNull()
		Me.m_DataQuery.AddCriteria("Ordered_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Finished_YN"

	''' <summary>
	''' Flag filter on Finished_YN as plain text. "Y" adds Finished_YN = "Y", and no check limits
	''' the value to Y or N.
	''' </summary>
	Public Sub SetWhere_Finished_YN_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Finished_YN.
	''' </summary>
	Public Sub SetWhere_Finished_YN_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Finished_YN_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Finished_YN.
	''' </summary>
	Public Sub SetWhere_Finished_YN_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Finished_YN_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Finished_YN dispatcher. A Nothing option behaves as "" and gives the plain _Equals.
	''' </summary>
	Public Sub SetWhere_Finished_YN(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Finished_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Finished_YN.
	''' </summary>
	Public Sub SetWhere_Finished_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Finished_YN"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Finished_YN IsNull.
	''' </summary>
	Public Sub SetWhere_Finished_YN_IsNull()
		Me.m_DataQuery.AddCriteria("Finished_YN", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Finished_YN IsNotNull.
	''' </summary>
	Public Sub SetWhere_Finished_YN_IsNotNull()
		Me.m_DataQuery.AddCriteria("Finished_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Last_Received_DT"

	''' <summary>
	''' Exact Last_Received_DT from culture-parsed text, without the truncation flag.
	''' </summary>
	Public Sub SetWhere_Last_Received_DT_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Last_Received_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards with truncation on to the three-argument Last_Received_DT range.
	''' </summary>
	Public Sub SetWhere_Last_Received_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Last_Received_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Last_Received_DT range: Between when both strings are dates, _Equals on the start when only
	''' it is, nothing when the start is missing or invalid.
	''' </summary>
	Public Sub SetWhere_Last_Received_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(StartValue.Trim) = True Then Exit Sub
		' EndValue is never trimmed or Nothing-checked before IsDate. The IsDate test alone
		' decides which branch runs.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
			QC1.colname = "Last_Received_DT"
			QC1.value = CDate(StartValue)
			QC1.Endvalue = CDate(EndValue)
			QC1.op = GalriVik.DataqueryOps.Between
			QC1.TruncDate = TruncDateField
		Else
			' Fallback equality on StartValue when no valid end date is given.
			If IsDate(StartValue) = True Then
				Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
				QC1.colname = "Last_Received_DT"
				QC1.value = CDate(StartValue)
				QC1.op = GalriVik.DataqueryOps._Equals
				QC1.TruncDate = TruncDateField
				QC1.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Last_Received_DT equality with TruncDate True.
	''' </summary>
	Public Sub SetWhere_Last_Received_DT_DateTrunc(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsDate(value) = False Then Exit Sub
        Dim QC1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        QC1.colname = "Last_Received_DT"
        QC1.value = CDate(value)
        QC1.op = GalriVik.DataqueryOps._Equals
        QC1.TruncDate = True
        QC1.DataType = "DateTime"
    End Sub

	''' <summary>
	''' Adds Last_Received_DT &gt; value.
	''' </summary>
	Public Sub SetWhere_Last_Received_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Last_Received_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

	''' <summary>
	''' Adds Last_Received_DT &lt; value.
	''' </summary>
	Public Sub SetWhere_Last_Received_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Last_Received_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

	''' <summary>
	''' Adds Last_Received_DT IsNull.
	''' </summary>
	Public Sub SetWhere_Last_Received_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Last_Received_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Last_Received_DT IsNotNull.
	''' </summary>
	Public Sub SetWhere_Last_Received_DT_IsNotNull()
		Me.m_DataQuery.AddCriteria("Last_Received_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Current_Min_Order_Qty_NR"

	''' <summary>
	''' Exact current minimum order quantity, with the same four guards. A minimum of zero cannot be
	''' matched here.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' CDbl gives 0 for "0", so the method returns before CDec runs.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards numeric text for Current_Min_Order_Qty_NR &gt; value.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Current_Min_Order_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Current_Min_Order_Qty_NR"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Current_Min_Order_Qty_NR IsNull.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Current_Min_Order_Qty_NR IsNotNull.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNotNull()
		Me.m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Order_Multiple_NR"

	''' <summary>
	''' Exact order multiple. "6" adds Order_Multiple_NR = 6, and "0" adds nothing.
	''' </summary>
	Public Sub SetWhere_Order_Multiple_NR_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' A multiple of zero returns without a filter.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Order_Multiple_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards numeric text for Order_Multiple_NR &gt; value.
	''' </summary>
	Public Sub SetWhere_Order_Multiple_NR_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Order_Multiple_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Order_Multiple_NR.
	''' </summary>
	Public Sub SetWhere_Order_Multiple_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Order_Multiple_NR"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Order_Multiple_NR IsNull.
	''' </summary>
	Public Sub SetWhere_Order_Multiple_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Order_Multiple_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Order_Multiple_NR IsNotNull.
	''' </summary>
	Public Sub SetWhere_Order_Multiple_NR_IsNotNull()
		Me.m_DataQuery.AddCriteria("Order_Multiple_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Skid_NR"

	''' <summary>
	''' Exact skid number, with the numeric guards. Skid 0 cannot be selected.
	''' </summary>
	Public Sub SetWhere_Skid_NR_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		' The zero test returns before AddCriteria, so "0" leaves Skid_NR unfiltered.
		If CDbl(value) = 0 Then Exit Sub
		Me.m_DataQuery.AddCriteria("Skid_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards numeric text for Skid_NR &gt; value.
	''' </summary>
	Public Sub SetWhere_Skid_NR_GreaterThan(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		If IsNumeric(value) = False Then Exit Sub
		Me.m_DataQuery.AddCriteria("Skid_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' InQuery on Skid_NR. A list is the only way in this region to match skid 0.
	''' </summary>
	Public Sub SetWhere_Skid_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Skid_NR"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Skid_NR IsNull.
	''' </summary>
	Public Sub SetWhere_Skid_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Skid_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Skid_NR IsNotNull.
	''' </summary>
	Public Sub SetWhere_Skid_NR_IsNotNull()
		Me.m_DataQuery.AddCriteria("Skid_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "Transfer_Name_TX"

	''' <summary>
	''' Exact transfer name. It is independent of the numeric Transfer_ID filter, and both can be
	''' set.
	''' </summary>
	Public Sub SetWhere_Transfer_Name_TX_Equals(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

	''' <summary>
	''' Contains on Transfer_Name_TX.
	''' </summary>
	Public Sub SetWhere_Transfer_Name_TX_Contains(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Transfer_Name_TX_StartsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' EndsWith on Transfer_Name_TX.
	''' </summary>
	Public Sub SetWhere_Transfer_Name_TX_EndsWith(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Transfer_Name_TX_EqualsNoCase(value As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
		Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Transfer_Name_TX dispatcher. Codes outside "C", "E", "SW", "EW" and "ENC" add nothing.
	''' </summary>
	Public Sub SetWhere_Transfer_Name_TX(value As String, QueryOption As String)
		If value Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Transfer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

	''' <summary>
	''' InQuery on Transfer_Name_TX.
	''' </summary>
	Public Sub SetWhere_Transfer_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
            Dim QC1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            QC1.colname = "Transfer_Name_TX"
            QC1.op = GalriVik.DataqueryOps.InQuery
            QC1.StaticInValues = values
        End If
	End Sub

	''' <summary>
	''' Adds Transfer_Name_TX IsNull.
	''' </summary>
	Public Sub SetWhere_Transfer_Name_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Transfer_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Transfer_Name_TX IsNotNull, the last filter this class offers.
	''' </summary>
	Public Sub SetWhere_Transfer_Name_TX_IsNotNull()
		Me.m_DataQuery.AddCriteria("Transfer_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

End Class
