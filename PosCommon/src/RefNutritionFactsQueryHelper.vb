' Turns loosely typed string input into filter criteria on the inherited m_DataQuery object for a
' reference table of nutrition facts, and sets the default sort column. Each column has a group of
' SetWhere adders. Every call that passes its guard appends one criterion, so a caller builds a
' filter by calling several adders in turn. String columns get exact, flagged-exact, contains,
' starts-with and ends-with matching, plus a dispatcher keyed by an option code. Numeric columns
' check and convert their input, and date columns add equality, range and truncated-date criteria.
' Blank or unparsable input is dropped without an error, while the IsNull adders and the
' Date-typed GreaterThan adders add a criterion on every call.
Imports System.Linq
Imports GalriVik

Public Class RefNutritionFactsQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Sets the inherited OrderBy to Sort_Order_TX as soon as the helper is created. A caller that
    ''' wants another order must assign OrderBy after construction, or this default stays in force.
    ''' </summary>
    Sub New()
        OrderBy = "Sort_Order_TX"
    End Sub

#Region "Ref_Nutrition_Facts_ID Adders"

    ''' <summary>
    ''' Adds an exact match only for input that is non-blank, numeric and nonzero. The value is
    ''' converted with CDec, so the criterion carries a Decimal rather than the text. For "12.5" the
    ''' CDbl check gives 12.5 and the criterion value is 12.5D. For "0" or "0.00" the nonzero test
    ''' fails and nothing is added, so zero acts as "no filter". IsNumeric is tested before CDbl, so
    ''' "abc" is dropped before any conversion is tried.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals adder, zero is accepted here: "0" adds a criterion for values above zero.
    ''' The value goes to AddCriteria as the original string, untrimmed and unconverted, with only
    ''' the "Decimal" type tag to describe it.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Has no guard, so each call appends another null test, even if one is already present.
    ''' String.Empty only fills the value slot; the isNull operator carries the test itself.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Name_TX Adders"

    ''' <summary>
    ''' Trim is used only to test for blankness. "   " adds nothing, while " Soy " is passed on with
    ''' its spaces kept. No trailing argument is passed, which separates this plain equality from
    ''' the EqualsNoCase form below.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase, here and in every string region, pass True
    ''' as the extra AddCriteria argument. The plain Equals adders and the IsNull adders leave it
    ''' off.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Name_TX_Equals and differs from it only by the
    ''' trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    'For QueryOption attribute: 
    ' C: search column data for records that contain the QueryValue.
    ' SW: search column data for records that start with the QueryValue.
    ' EW: search column data for records that end with the QueryValue.
    ' E: search column data for records that exactly equal the QueryValue.
    ' ENC: search column data for records that exactly equal the QueryValue. No Case.
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Chooses one of the match forms above by an option code, calling AddCriteria directly
        ' rather than the named adders. The value is checked before the option, so a blank value
        ' adds nothing whatever code is given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "C", "SW" and "EW" pick the flagged pattern matches. "E" picks equality without the
            ' flag, and "ENC" picks it with the flag. An empty code matches the "E" branch first.
            ' So does Nothing, because VB's = treats Nothing as equal to an empty string. Any
            ' other code, such as "X" or "C " with a trailing space, matches no branch, and
            ' nothing is added without any error.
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
    ''' Adds a String-typed null test for Name_TX on every call, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Invatron_CD Adders"

    ''' <summary>
    ''' Invatron_CD has the same family of String-typed adders as Name_TX. Each adder appends at
    ''' most one criterion per call and drops null or whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Invatron_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Invatron_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Invatron_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Invatron_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Invatron_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    'For QueryOption attribute: 
    ' C: search column data for records that contain the QueryValue.
    ' SW: search column data for records that start with the QueryValue.
    ' EW: search column data for records that end with the QueryValue.
    ' E: search column data for records that exactly equal the QueryValue.
    ' ENC: search column data for records that exactly equal the QueryValue. No Case.
    Public Sub SetWhere_Invatron_CD(ByVal value As String, ByVal QueryOption As String)
        ' Uses the same option codes and branch order as SetWhere_Name_TX. Codes are compared as
        ' given, without trimming, so padding around a code makes it match no branch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no guard. Calling it together with an Equals adder on the same column appends both
    ''' criteria, and this helper does nothing to reconcile them.
    ''' </summary>
    Public Sub SetWhere_Invatron_CD_IsNull()
        m_DataQuery.AddCriteria("Invatron_CD", String.Empty, "String", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Value_YN Adders"

    ''' <summary>
    ''' No list of allowed values is checked here, so any non-blank text, such as "Yes", is passed
    ''' through as typed. An Equals match therefore depends on the caller supplying the exact code
    ''' the column stores.
    ''' </summary>
    Public Sub SetWhere_Value_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Value_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Value_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Value_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Value_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    'For QueryOption attribute: 
    ' C: search column data for records that contain the QueryValue.
    ' SW: search column data for records that start with the QueryValue.
    ' EW: search column data for records that end with the QueryValue.
    ' E: search column data for records that exactly equal the QueryValue.
    ' ENC: search column data for records that exactly equal the QueryValue. No Case.
    Public Sub SetWhere_Value_YN(ByVal value As String, ByVal QueryOption As String)
        ' Same dispatch as the other string columns. "E", an empty code or Nothing gives unflagged
        ' equality, and an unrecognised code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Value_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends a String-typed null test on Value_YN on every call.
    ''' </summary>
    Public Sub SetWhere_Value_YN_IsNull()
        m_DataQuery.AddCriteria("Value_YN", String.Empty, "String", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Percentage_Value_YN Adders"

    ''' <summary>
    ''' Percentage_Value_YN is filtered as free text like Value_YN, with the same guard: null, empty
    ''' or whitespace-only input is dropped.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Percentage_Value_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Percentage_Value_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Percentage_Value_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Percentage_Value_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    'For QueryOption attribute: 
    ' C: search column data for records that contain the QueryValue.
    ' SW: search column data for records that start with the QueryValue.
    ' EW: search column data for records that end with the QueryValue.
    ' E: search column data for records that exactly equal the QueryValue.
    ' ENC: search column data for records that exactly equal the QueryValue. No Case.
    Public Sub SetWhere_Percentage_Value_YN(ByVal value As String, ByVal QueryOption As String)
        ' Same option-code dispatch as Value_YN, applied to Percentage_Value_YN. Only the value is
        ' validated; the code is only compared.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Percentage_Value_YN_IsNull()
        m_DataQuery.AddCriteria("Percentage_Value_YN", String.Empty, "String", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Unit_Of_Measure_TX Adders"

    ''' <summary>
    ''' The pattern adders in this region find units by fragment. For example,
    ''' SetWhere_Unit_Of_Measure_TX_StartsWith("m") appends a StartsWith criterion with value "m"
    ''' and the True flag, while this Equals adder passes "m" with no flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    'For QueryOption attribute: 
    ' C: search column data for records that contain the QueryValue.
    ' SW: search column data for records that start with the QueryValue.
    ' EW: search column data for records that end with the QueryValue.
    ' E: search column data for records that exactly equal the QueryValue.
    ' ENC: search column data for records that exactly equal the QueryValue. No Case.
    Public Sub SetWhere_Unit_Of_Measure_TX(ByVal value As String, ByVal QueryOption As String)
        ' Same dispatch as the other string columns. "SW" with value "m" gives the same criterion
        ' as calling SetWhere_Unit_Of_Measure_TX_StartsWith("m").
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends a String-typed null test on Unit_Of_Measure_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Daily_NR Adders"

    ''' <summary>
    ''' Same rule as the ID Equals adder: the input must be non-blank, numeric and nonzero. For
    ''' "2000" the check sees 2000 and the criterion gets 2000D. For "0" nothing is added, so this
    ''' adder cannot select rows whose Daily_NR is exactly zero; IsNull and GreaterThan are the
    ''' other numeric tests offered.
    ''' </summary>
    Public Sub SetWhere_Daily_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Daily_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A negative input such as "-1" passes IsNumeric and is kept as the string "-1" in the
    ''' criterion, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Daily_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Daily_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Appends a Decimal-typed null test on Daily_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Daily_NR_IsNull()
        m_DataQuery.AddCriteria("Daily_NR", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Sort_Order_TX Adders"

    ''' <summary>
    ''' Sort_Order_TX is tagged "Decimal" and checked as a number, even though the constructor uses
    ''' the same column as the default OrderBy. As with the other numeric Equals adders, "0" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sort_Order_TX", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and negative input and passes the original string on without converting it with
    ''' CDec.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sort_Order_TX", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Appends a Decimal-typed null test on Sort_Order_TX on every call.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_IsNull()
        m_DataQuery.AddCriteria("Sort_Order_TX", String.Empty, "Decimal", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Creat_DT Adders"

    ''' <summary>
    ''' IsDate guards CDate, so an unparsable string adds nothing. Both functions follow the current
    ''' culture's date format. TruncDate is not set, unlike the Range and DateTrunc adders, so the
    ''' full parsed DateTime goes into the criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form always asks for truncation by forwarding True as TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue must be non-blank. When both bounds parse as dates, a Between criterion runs from
    ''' StartValue to EndValue. When only StartValue parses, for example because EndValue is
    ''' Nothing, blank or not a date, the method falls back to equality on the start date, so it
    ''' never builds a one-sided range. An unparsable StartValue adds nothing, even if EndValue is a
    ''' valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Built through NewQueryCriteria rather than AddCriteria so the end bound and
                ' TruncDate can be set. The returned object is filled in place by the With block
                ' and is not kept by this helper.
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
        End If
    End Sub
    ''' <summary>
    ''' Equivalent to SetWhere_Creat_DT_Range(value, Nothing). IsDate(Nothing) is False, so that
    ''' call takes the fallback branch with TruncDateField True, which gives the same _Equals
    ''' criterion with TruncDate True and DataType "DateTime" that this method builds.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than a string, so there is no parse or blank check, and every call adds
    ''' a criterion. Even an unset Date argument produces one.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Appends a DateTime-typed null test on Creat_DT on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Creat_BY Adders"

    ''' <summary>
    ''' Creat_BY uses the same String-typed adders as Name_TX, so matching a user value exactly
    ''' depends on the caller passing it exactly as the column holds it.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    'For QueryOption attribute: 
    ' C: search column data for records that contain the QueryValue.
    ' SW: search column data for records that start with the QueryValue.
    ' EW: search column data for records that end with the QueryValue.
    ' E: search column data for records that exactly equal the QueryValue.
    ' ENC: search column data for records that exactly equal the QueryValue. No Case.
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Same option-code dispatch as the other string columns, applied to Creat_BY.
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
    ''' <summary>
    ''' Appends a String-typed null test on Creat_BY on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Mod_DT Adders"

    ''' <summary>
    ''' The Mod_DT adders mirror the Creat_DT adders and differ only in the column name, so a change
    ''' to one set usually needs the same change in the other.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards True as TruncDateField, like the Creat_DT two-argument overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branching as the Creat_DT Range method. Two valid dates give Between, a valid start
    ''' alone gives fallback equality, and a blank or unparsable start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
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
        End If
    End Sub
    ''' <summary>
    ''' Equivalent to SetWhere_Mod_DT_Range(value, Nothing), which reaches the same fallback
    ''' equality with TruncDate True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unguarded, like the Creat_DT GreaterThan adder: each call appends a DateTime-typed
    ''' GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Appends a DateTime-typed null test on Mod_DT on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Mod_BY Adders"

    ''' <summary>
    ''' Mod_BY repeats the Creat_BY adders on its own column, with the same blank-input guard and
    ''' flag usage.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    'For QueryOption attribute: 
    ' C: search column data for records that contain the QueryValue.
    ' SW: search column data for records that start with the QueryValue.
    ' EW: search column data for records that end with the QueryValue.
    ' E: search column data for records that exactly equal the QueryValue.
    ' ENC: search column data for records that exactly equal the QueryValue. No Case.
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Same option-code dispatch as SetWhere_Creat_BY, applied to Mod_BY.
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
    ''' <summary>
    ''' Appends a String-typed null test on Mod_BY on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isNull)
    End Sub
#End Region
#Region "Activ_YN Adders"

    ''' <summary>
    ''' Any non-blank text is passed as typed, as for Value_YN, so the caller must supply the exact
    ''' code the column stores for this unflagged Equals to match.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    'For QueryOption attribute: 
    ' C: search column data for records that contain the QueryValue.
    ' SW: search column data for records that start with the QueryValue.
    ' EW: search column data for records that end with the QueryValue.
    ' E: search column data for records that exactly equal the QueryValue.
    ' ENC: search column data for records that exactly equal the QueryValue. No Case.
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' The last dispatcher in the class follows the same rules: the value is checked first,
        ' "E", empty or Nothing picks unflagged equality, and an unknown code adds nothing.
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
    ''' <summary>
    ''' Appends a String-typed null test on Activ_YN on every call, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isNull)
    End Sub
#End Region

End Class
