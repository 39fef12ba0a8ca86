Imports System.Collections.Generic
Imports GalriVik
''' <summary>
''' Builds WHERE criteria for the sales-by-transaction-type report view on the inherited
''' m_DataQuery. Each SetWhere_ call adds at most one filter for one column. Blank or invalid input
''' is skipped silently rather than raising, so a screen can pass every field as typed.
''' </summary>
Public Class V_SalesByTransTypeReportQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
    End Sub

#Region "QueryWhere"
    ''' <summary>
    ''' A value reaches the filter only if it is non-blank, passes IsNumeric and is not zero once
    ''' converted with CDbl. For example, "42" adds Trans_ID = 42, while "0", "0.00" and "abc" add
    ''' nothing. AndAlso stops at the first failing test, so CDbl never runs on text that IsNumeric
    ''' has already rejected.
    ''' </summary>
    Public Sub SetWhere_Trans_ID_Equals(ByVal value As String)
        ' A null, empty or whitespace-only value adds no filter, so an unfilled box leaves the
        ' column unrestricted. Nothing is trimmed before it is sent; only the emptiness test uses
        ' Trim.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The text is converted to Decimal here, whereas the GreaterThan methods pass the raw
            ' string. Both still name the type "Decimal".
            m_DataQuery.AddCriteria("Trans_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, zero is accepted here, so "0" adds Trans_ID &gt; 0. Non-numeric text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_ID_GreaterThan(ByVal value As String)
        ' Non-blank and numeric is the whole test, so negative values pass. For example, "-1" adds
        ' Trans_ID > -1.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) Then
            ' The original string, not a converted number, goes to AddCriteria. Any spaces that
            ' IsNumeric tolerated travel with it.
            m_DataQuery.AddCriteria("Trans_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing, because Count is read with no null check. An empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object returned by NewQueryCriteria is filled in place field by field.
            ' No AddCriteria call is made in the IN_List methods.
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Trans_ID"
            obj.op = DataqueryOps.InQuery
            ' The caller's List reference is stored as it is, not copied. Later changes to that
            ' list are seen through StaticInValues. The entries stay strings whatever the column's
            ' type.
            obj.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' This takes no input, so each call reaches AddCriteria. String.Empty fills the value slot
    ''' because the IsNull operator has no operand.
    ''' </summary>
    Public Sub SetWhere_Trans_ID_IsNull()
        m_DataQuery.AddCriteria("Trans_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Like IsNull, this runs every time it is called and passes String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Trans_ID_IsNotNull()
        m_DataQuery.AddCriteria("Trans_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Only the emptiness test trims. A value such as " ABC " is sent with its spaces, so an exact
    ''' match needs the stored text to carry them too.
    ''' </summary>
    Public Sub SetWhere_Trans_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Trans_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' Contains, StartsWith and EndsWith all pass the same trailing True that EqualsNoCase
            ' adds to a plain Equals.
            m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' The same blank test and trailing True as Contains. Only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Trans_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same pattern as StartsWith, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Trans_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The only difference from SetWhere_Trans_Name_TX_Equals is the trailing True argument to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Trans_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the match kind from a short code: "C" contains, "E" equals, "SW" starts with, "EW"
    ''' ends with, "ENC" equals with the extra True flag. Any other code adds no filter at all.
    ''' </summary>
    Public Sub SetWhere_Trans_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value stops here before the option is looked at, so no option code can turn an
        ' empty value into a filter.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' For example, ("abc", "C") adds a contains match on "abc", while ("abc", "X") falls
            ' through every branch and adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Trans_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' values must be non-Nothing, and an empty list adds no filter. The list itself is stored by
    ''' reference.
    ''' </summary>
    Public Sub SetWhere_Trans_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Trans_Name_TX"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional, with String.Empty standing in for the value that a null test does not use.
    ''' </summary>
    Public Sub SetWhere_Trans_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Trans_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Trans_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The value is passed untrimmed. Only a value that is blank after Trim is skipped.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the trailing True flag, the same call shape as the Trans_Name_TX version.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes and fallbacks as SetWhere_Trans_Name_TX, applied to Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Branch order matches SetWhere_Trans_Name_TX. For example, ("Bakery", "SW") adds a
        ' starts-with match and ("Bakery", "") adds plain equality.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' This reads Count directly, so a Nothing list is not accepted. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Dept_Name_TX"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Each call adds the null test. There is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' As with the other Equals filters on numbers, zero counts as "no filter".
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_Equals(ByVal value As String)
        ' Negative amounts are non-zero and so pass. For example, "-3" adds Dol_Sold_NR = -3,
        ' "12.50" adds = 12.5 after the Decimal conversion, and "0" adds nothing.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is allowed here, so "0" gives Dol_Sold_NR &gt; 0. That is the way to express a test on
    ''' zero that Equals cannot.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same IN pattern as the other columns. The strings are kept as given and are not checked with
    ''' IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Dol_Sold_NR"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Plain equality with the untrimmed value. Blank or whitespace-only text is skipped.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the True flag. Only the emptiness test uses Trim.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality plus the trailing True, as in the other EqualsNoCase methods.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes and fallbacks as SetWhere_Trans_Name_TX, applied to Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Option handling is the same as for the other text columns. An unrecognised code such as
        ' "X" adds nothing, and Nothing behaves like "".
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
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
    ''' Needs a non-Nothing list, and adds nothing when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Name_TX"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the null test for Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Matches the stored value as given, including any time of day, because TruncDate is not set
    ''' here. Use SetWhere_Sale_Dtl_DT_DateTrunc to match by date alone. Text that IsDate rejects
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(ByVal value As String)
        ' IsDate and CDate both parse with the current culture. Text such as "3/5/2020" can
        ' therefore mean different days under different culture settings, and "2020-01-15 10:30"
        ' keeps its 10:30 in the comparison.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form always truncates, the same as passing True to the three-argument
    ''' overload.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates to the three-argument overload. All validation happens there.
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' TruncDateField is copied onto the criteria unchanged in both branches below.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start date decides whether anything is added. A blank start adds nothing even when
        ' EndValue holds a valid date.
        If Not (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Both ends must parse as dates to give a between filter. For example "1/1/2020" to
            ' "1/31/2020" filters Sale_Dtl_DT between those two dates.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The between branch needs both ends to parse. The two dates are neither compared
                ' nor swapped, so the caller must pass the earlier date as StartValue.
                Dim obj As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                obj.colname = "Sale_Dtl_DT"
                obj.value = CDate(StartValue)
                obj.Endvalue = CDate(EndValue)
                obj.op = DataqueryOps.Between
                obj.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim obj As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                obj.colname = "Sale_Dtl_DT"
                obj.value = CDate(StartValue)
                obj.op = DataqueryOps._Equals
                obj.TruncDate = TruncDateField
                obj.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Sale_Dtl_DT with TruncDate forced on, regardless of what the caller wants.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(ByVal value As String)
        ' TruncDate is set to True, as the two-argument Range does, and DataType is "DateTime".
        ' Blank or unparseable text adds nothing.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsDate(value) Then
            Dim obj As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            obj.colname = "Sale_Dtl_DT"
            obj.value = CDate(value)
            obj.op = DataqueryOps._Equals
            obj.TruncDate = True
            obj.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime with no validation or truncation, so the time of day takes part in the
    ''' comparison. The bound is strict.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(ByVal value As DateTime)
        ' A DateTime structure cannot be Nothing, so every call adds the filter. A default
        ' DateTime still gives Sale_Dtl_DT > DateTime.MinValue.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict upper bound that keeps the time of day. Combine it with
    ''' SetWhere_Sale_Dtl_DT_GreaterThan when an open-ended range is wanted instead of the between
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(ByVal value As DateTime)
        ' Unconditional, like GreaterThan. The time part of value takes part in the comparison.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds the null test on every call, using "DateTime" as the type name.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test on every call.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is treated as blank and adds no Sale_ID filter.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' For example, "1001" adds Sale_ID = 1001. The same blank, IsNumeric and non-zero checks
        ' as the other Equals methods apply.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sale_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The text is passed unconverted, and "0" is accepted as a lower bound.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The list reference is stored as given, and a Nothing list is not accepted.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Sale_ID"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is treated as blank and adds no Store_ID filter.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' For example, "7" adds Store_ID = 7, while "0" or blank adds nothing.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any IsNumeric text, including zero and negatives, and passes it as a string.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Store IDs arrive as strings and are stored unchanged in StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Store_ID"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the untrimmed code text. Whitespace-only input is skipped.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the True flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the trailing True flag, as in the other EqualsNoCase methods.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes and fallbacks as SetWhere_Trans_Name_TX, applied to Ref_Sale_Dtl_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on the same codes as the other text columns. Nothing or "" means plain
        ' equality.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A non-Nothing list is required, and an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Ref_Sale_Dtl_CD"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' A quantity of zero adds no filter, so rows with no quantity sold cannot be picked out here.
    ''' Use SetWhere_Qty_Sold_NR_GreaterThan or the null checks instead.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
        ' Negative quantities pass the zero test. For example, "-2" adds Qty_Sold_NR = -2.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty_Sold_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' For example, "0" adds Qty_Sold_NR &gt; 0. Blank or non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The strings are not validated as numbers before being stored.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Qty_Sold_NR"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' An extended price of zero adds no filter, the same as a blank value.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
        ' For example, "19.99" adds Ext_Price_NR = 19.99 after conversion to Decimal, while "0.00"
        ' adds nothing.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ext_Price_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative bounds are accepted, and the text goes to AddCriteria unconverted.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The same IN pattern as the other columns, storing the caller's list reference.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Ext_Price_NR"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is treated as blank and adds no Dept_ID filter.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' For example, "12" adds Dept_ID = 12. Blank, non-numeric or zero adds nothing.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "0" is accepted and gives Dept_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Reads values.Count at once, so values must be non-Nothing. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim obj As DataQueryCriteria = DataQuery.NewQueryCriteria()
            obj.colname = "Dept_ID"
            obj.op = DataqueryOps.InQuery
            obj.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the null test for Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds the not-null test for Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region


End Class
