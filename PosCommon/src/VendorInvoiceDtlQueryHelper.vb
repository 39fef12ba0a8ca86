' Turns loosely typed search input, mostly strings, into filter criteria on the DataQuery held in
' the base class field m_DataQuery, for a vendor invoice detail query. Each column gets a family
' of SetWhere methods that depends on how the column is typed here. Numeric columns get Equals,
' GreaterThan and IsNull. Text columns add Contains, StartsWith, EndsWith, a no-case equality and
' a dispatcher keyed by a short option code. Date columns add Range and DateTrunc forms built
' through NewQueryCriteria. Input that is Nothing, blank or rejected by IsNumeric or IsDate is
' dropped without an error, so passing an empty search field adds nothing, and no method here
' reads, clears or runs the query.
Imports GalriVik
Imports System.Data.SqlClient
Imports GalriVik.DataQuery


''' <summary>
''' Inherits BaseQueryHelper only to reach m_DataQuery, the shared query object that every method
''' writes to; the class keeps no state of its own, and nothing in it depends on the order in which
''' its methods are called.
''' </summary>
Public Class VendorInvoiceDtlQueryHelper
    Inherits BaseQueryHelper


#Region "Where Conditions Generated from Table Header Criteria"

  ''' <summary>
  ''' Adds an equality test only when the text passes four gates in turn: not Nothing, not blank
  ''' after trimming, IsNumeric, and non-zero. The Nothing check must come first because value.Trim
  ''' on Nothing would throw. Example: "15" becomes Decimal 15 and adds Vendor_Invoice_Dtl_ID = 15,
  ''' while "0" or "0.00" adds nothing, so zero acts as no filter.
  ''' </summary>
  Public Sub SetWhere_Vendor_Invoice_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' The zero test converts to Double, but the value handed to AddCriteria is
                    ' converted separately to Decimal, so an input such as "12.5" keeps Decimal
                    ' precision in the criterion.
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Vendor_Invoice_Dtl_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no zero check, unlike the Equals form, so "0" adds Vendor_Invoice_Dtl_ID &gt; 0. The
    ''' caller's string is passed unconverted with the "Decimal" type hint, and IsNumeric is the
    ''' only test of its content.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("Vendor_Invoice_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no input and no guard, so each call adds another IsNull criterion. String.Empty fills
    ''' the value argument, while the column name, type hint and IsNull operator carry the test.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Dtl_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Vendor_Invoice_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' Applies the same gates to Vendor_Invoice_ID. "abc" fails IsNumeric and adds nothing, while
    ''' "-3" is numeric and non-zero and adds Vendor_Invoice_ID = -3.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Vendor_Invoice_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Negative and zero thresholds are accepted here; for example "-1" adds Vendor_Invoice_ID &gt;
    ''' -1, because only the Equals form filters out zero.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("Vendor_Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on Vendor_Invoice_ID; to select rows with no parent id, call this
    ''' rather than passing blank text to the Equals form, which ignores it.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Vendor_Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' Because zero is skipped, this method cannot select rows whose Inventory_Receive_Dtl_ID is
    ''' exactly zero. Rows where it is null need SetWhere_Inventory_Receive_Dtl_ID_IsNull.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Threshold on Inventory_Receive_Dtl_ID; the string reaches AddCriteria as typed once
    ''' IsNumeric accepts it.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Inventory_Receive_Dtl_ID on every call, with no input to validate.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' For quantities, "2.5" passes IsNumeric, is non-zero as Double 2.5 and is stored as Decimal
    ''' 2.5. An exact-zero quantity cannot be requested through this method.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Here "0" is a usable threshold: it adds Qty_NR &gt; 0 and so keeps only rows with a positive
    ''' quantity.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Qty_NR, added every time it is called.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        MyBase.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' Matches an exact cost through the Decimal conversion, so "19.990" and "19.99" yield criteria
    ''' equal in value.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Cost_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the text as typed, so formatting such as "5.00" reaches AddCriteria unchanged, and
    ''' any conversion is left to it. Blank-only input was already rejected by the Trim check.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Cost_NR with no guard.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        MyBase.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' Sets no TruncDate flag, unlike the Range and DateTrunc forms. Text that IsDate rejects, such
    ''' as a blank field or a word, adds nothing. The conversion uses CType, which parses by the
    ''' current culture's date rules.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    MyBase.m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Overload that fixes TruncDateField at True, so callers who omit the flag get truncation on
    ''' either criterion the three-argument form builds.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Picks one of two shapes from its inputs. When both strings are dates it builds a Between
    ''' criterion from StartValue to EndValue. When only StartValue is a date, for example because
    ''' EndValue is Nothing, blank or unparseable, it falls back to an equality on StartValue alone.
    ''' When StartValue is Nothing, blank or not a date, nothing is added, even if EndValue is
    ''' valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' IsDate returns False for Nothing, so a missing EndValue needs no separate null
                ' check and falls through to the ElseIf. StartValue is not compared with EndValue;
                ' a start later than the end is passed on as given.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    ' Fills the object returned by NewQueryCriteria rather than calling
                    ' AddCriteria, because the criterion needs Endvalue and TruncDate, which none
                    ' of the AddCriteria calls in this class set.
                    With MyBase.m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CType(StartValue, Date)
                        .Endvalue = CType(EndValue, Date)
                        .op = DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) Then
                    ' Single-date fallback: same column and TruncDate flag as the Between branch,
                    ' but with the Equals operator and an explicit "DateTime" type.
                    With MyBase.m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CType(StartValue, Date)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Joins the three guards with AndAlso so evaluation stops at the first failure, and value.Trim
    ''' is never reached when value is Nothing. The criterion it builds is identical to the Range
    ''' fallback called with a valid start, an invalid end and the default True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With MyBase.m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CType(value, Date)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than a string, so there is no parsing or validation. Passing Nothing
    ''' gives the default Date value, which then becomes the threshold.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT with the "DateTime" type hint, added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        MyBase.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Adds the value exactly as given, without trimming, so " abc" keeps its leading space; only
    ''' Nothing or all-whitespace input is skipped. Unlike the other text operators, this calls
    ''' AddCriteria without a fifth argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase each pass True as the fifth AddCriteria
    ''' argument, and they differ from one another only in their operator.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Creat_BY, with the same guards as Equals and the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Creat_BY; blank input adds nothing, as in the sibling methods.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Creat_BY_Equals; the only difference is the
    ''' trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Routes on QueryOption: "C" to Contains, "E" or empty to Equals, "SW" to StartsWith, "EW" to
    ''' EndsWith, "ENC" to EqualsNoCase. Each branch ends with Exit Sub, so the first matching test
    ''' wins and at most one criterion is added. Any other code adds nothing. The outer guards
    ''' repeat the callee's own checks, so a Nothing value returns before any option is compared.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then SetWhere_Creat_BY_Contains(value) : Exit Sub
                ' VB string equality treats Nothing as an empty string, so a QueryOption of
                ' Nothing also matches here and selects Equals.
                If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Creat_BY_Equals(value) : Exit Sub
                If QueryOption = "SW" Then SetWhere_Creat_BY_StartsWith(value) : Exit Sub
                If QueryOption = "EW" Then SetWhere_Creat_BY_EndsWith(value) : Exit Sub
                If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Creat_BY_EqualsNoCase(value) : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Creat_BY with the "String" type hint.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        MyBase.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Applies the Creat_DT equality rules to Mod_DT. An unparseable string is ignored rather than
    ''' reported, so the caller cannot tell from this call whether a filter was added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    MyBase.m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True for Mod_DT, as the Creat_DT overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same decision rules as the Creat_DT range: both valid gives Between, start-only gives
    ''' Equals, and a bad or blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' A valid EndValue alone is not enough, because the outer checks have already
                ' required a usable StartValue.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    ' Between criterion on Mod_DT, carrying the caller's TruncDate choice, built
                    ' field by field.
                    With MyBase.m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CType(StartValue, Date)
                        .Endvalue = CType(EndValue, Date)
                        .op = DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) Then
                    ' Fallback equality when EndValue fails IsDate. Passing False for
                    ' TruncDateField here produces the same criterion as the plain Equals call
                    ' plus an explicit TruncDate of False.
                    With MyBase.m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CType(StartValue, Date)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always truncates, so it is a one-argument shortcut for a Mod_DT range given only a start
    ''' date with the default flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With MyBase.m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CType(value, Date)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' No validation, because the parameter is already a Date; the value goes to AddCriteria with
    ''' the "DateTime" hint.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT, added every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        MyBase.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Exact match on Mod_BY with the text untrimmed and no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Mod_BY with the trailing True, as for Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Mod_BY that differs from Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Option codes and their precedence match the Creat_BY dispatcher. For example, ("abc", "SW")
    ''' adds one StartsWith criterion, and ("abc", "sw") reaches no branch unless string comparison
    ''' is set to ignore case.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then SetWhere_Mod_BY_Contains(value) : Exit Sub
                If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Mod_BY_Equals(value) : Exit Sub
                If QueryOption = "SW" Then SetWhere_Mod_BY_StartsWith(value) : Exit Sub
                If QueryOption = "EW" Then SetWhere_Mod_BY_EndsWith(value) : Exit Sub
                If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Mod_BY_EqualsNoCase(value) : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        MyBase.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Activ_YN is handled as free text, so nothing restricts the value to a fixed set of codes;
    ''' "Yes" is passed on just as "Y" would be.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Activ_YN with the trailing True that Equals omits.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' For example, ("Y", "") adds Activ_YN = "Y" through Equals, and ("Y", "X") matches no code
    ''' and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then SetWhere_Activ_YN_Contains(value) : Exit Sub
                If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Activ_YN_Equals(value) : Exit Sub
                If QueryOption = "SW" Then SetWhere_Activ_YN_StartsWith(value) : Exit Sub
                If QueryOption = "EW" Then SetWhere_Activ_YN_EndsWith(value) : Exit Sub
                If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Activ_YN_EqualsNoCase(value) : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        MyBase.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Exact, untrimmed match on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Style_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' ("RED", "EW") routes to SetWhere_Style_TX_EndsWith and exits, so no later test is evaluated.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then SetWhere_Style_TX_Contains(value) : Exit Sub
                If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Style_TX_Equals(value) : Exit Sub
                If QueryOption = "SW" Then SetWhere_Style_TX_StartsWith(value) : Exit Sub
                If QueryOption = "EW" Then SetWhere_Style_TX_EndsWith(value) : Exit Sub
                If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Style_TX_EqualsNoCase(value) : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Exact, untrimmed match on Size_TX; a size given as "10" is compared as text, not as a
    ''' number.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Size_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Single-criterion dispatcher for Size_TX; an empty option selects plain Equals.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then SetWhere_Size_TX_Contains(value) : Exit Sub
                If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Size_TX_Equals(value) : Exit Sub
                If QueryOption = "SW" Then SetWhere_Size_TX_StartsWith(value) : Exit Sub
                If QueryOption = "EW" Then SetWhere_Size_TX_EndsWith(value) : Exit Sub
                If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Size_TX_EqualsNoCase(value) : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Decimal equality on Mfg_ID; "0" is skipped, so zero cannot be requested here.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Mfg_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Threshold on Mfg_ID, passed as the caller's string.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' Decimal equality on Color_ID, with the same four gates as the other id columns.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Color_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Threshold on Color_ID; "0" is accepted and gives Color_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' Exact, untrimmed match on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Vendor_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Vendor_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Vendor_Name_TX; "C" selects Contains, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then SetWhere_Vendor_Name_TX_Contains(value) : Exit Sub
                If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Vendor_Name_TX_Equals(value) : Exit Sub
                If QueryOption = "SW" Then SetWhere_Vendor_Name_TX_StartsWith(value) : Exit Sub
                If QueryOption = "EW" Then SetWhere_Vendor_Name_TX_EndsWith(value) : Exit Sub
                If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Vendor_Name_TX_EqualsNoCase(value) : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Exact, untrimmed match on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Color_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Color_Name_TX with the shared option codes.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then SetWhere_Color_Name_TX_Contains(value) : Exit Sub
                If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Color_Name_TX_Equals(value) : Exit Sub
                If QueryOption = "SW" Then SetWhere_Color_Name_TX_StartsWith(value) : Exit Sub
                If QueryOption = "EW" Then SetWhere_Color_Name_TX_EndsWith(value) : Exit Sub
                If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Color_Name_TX_EqualsNoCase(value) : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' ItemNum is treated as text, so "00123" is matched as typed with its leading zeros, whereas a
    ''' Decimal column here would receive 123.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Substring match on ItemNum, useful for partial numbers because the column is text.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on ItemNum with the trailing True.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for ItemNum; "E" and an empty code both select Equals.
    ''' </summary>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then SetWhere_ItemNum_Contains(value) : Exit Sub
                If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_ItemNum_Equals(value) : Exit Sub
                If QueryOption = "SW" Then SetWhere_ItemNum_StartsWith(value) : Exit Sub
                If QueryOption = "EW" Then SetWhere_ItemNum_EndsWith(value) : Exit Sub
                If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_ItemNum_EqualsNoCase(value) : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNull()
        MyBase.m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Ref_Unit_CD is treated as Decimal here despite its suffix, so it gets the numeric gates, and
    ''' "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Ref_Unit_CD", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Threshold on Ref_Unit_CD, passed as the caller's string.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ref_Unit_CD with the "Decimal" hint.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        MyBase.m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' Exact, untrimmed match on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Name_TX; at most one criterion is added per call.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then SetWhere_Name_TX_Contains(value) : Exit Sub
                If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Name_TX_Equals(value) : Exit Sub
                If QueryOption = "SW" Then SetWhere_Name_TX_StartsWith(value) : Exit Sub
                If QueryOption = "EW" Then SetWhere_Name_TX_EndsWith(value) : Exit Sub
                If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Name_TX_EqualsNoCase(value) : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
  
    ''' <summary>
    ''' Decimal equality on OpenInvoiceQty; an exact-zero quantity cannot be selected this way.
    ''' </summary>
    Public Sub SetWhere_OpenInvoiceQty_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("OpenInvoiceQty", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' With "0" this adds OpenInvoiceQty &gt; 0, the only way in this class to exclude zero
    ''' quantities, because the Equals form skips zero.
    ''' </summary>
    Public Sub SetWhere_OpenInvoiceQty_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("OpenInvoiceQty", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on OpenInvoiceQty.
    ''' </summary>
    Public Sub SetWhere_OpenInvoiceQty_IsNull()
        MyBase.m_DataQuery.AddCriteria("OpenInvoiceQty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' Decimal equality on AvailableInvoiceQty with the usual gates.
    ''' </summary>
    Public Sub SetWhere_AvailableInvoiceQty_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("AvailableInvoiceQty", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Threshold on AvailableInvoiceQty; zero and negative strings are accepted.
    ''' </summary>
    Public Sub SetWhere_AvailableInvoiceQty_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("AvailableInvoiceQty", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on AvailableInvoiceQty.
    ''' </summary>
    Public Sub SetWhere_AvailableInvoiceQty_IsNull()
        MyBase.m_DataQuery.AddCriteria("AvailableInvoiceQty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
    ''' <summary>
    ''' Decimal equality on Item_ID; "7" adds Item_ID = 7, and "0" or blank adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CType(value, Double) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Threshold on Item_ID, passed unconverted after IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Item_ID, added on every call.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
 
#End Region
End Class
