' Builds the filter for a query over vendor-invoice-status reference rows by turning caller input
' into criteria on the inherited M_DataQuery object, with one group of SetWhere methods per
' column. Each call adds at most one criterion, so a caller combines filters by calling several
' methods on the same instance. String columns offer equals, contains, starts-with, ends-with and
' no-case variants, plus a dispatcher keyed by a short option code. Date columns parse text with
' IsDate and CDate, and they can set a TruncDate flag or match a range. Blank input is ignored
' rather than turned into a criterion, so empty inputs drop out of the filter.
Option Strict Off
Option Explicit On

Imports GalriVik
''' <summary>
''' Holds no state of its own; each method writes into M_DataQuery from BaseQueryHelper, and nothing
''' here clears it between calls.
''' </summary>
Public Class RefVendorInvoiceStsQueryHelper
	Inherits BaseQueryHelper
#Region " DataQuery Helper Methods "

    'Ref_Vendor_Invoice_Sts_CD (COLUMN)
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_Equals(ByVal value As String)
      ' Whitespace-only input is skipped because of the Trim test, but the untrimmed value is what
      ' gets passed on: "  " adds nothing, while " A " is matched with its spaces intact. The
      ' IsNot Nothing test must come first, since calling Trim on Nothing would throw.
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        ' Exact match passes no fifth argument; the EqualsNoCase variant below differs only by
        ' adding True.
        M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps._Equals)
      End If
    End Sub
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_Contains(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        ' Contains, StartsWith and EndsWith all pass True as the fifth argument, which is the same
        ' flag that separates EqualsNoCase from Equals.
        M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_StartsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps.StartsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_EndsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps.EndsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_EqualsNoCase(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps._Equals, True)
      End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a code: "C", "E", "SW", "EW" or "ENC". The match uses ordinary VB
    ''' string equality, so under the default binary comparison "c" hits no branch. An unknown code
    ''' adds no criterion and raises no error.
    ''' </summary>
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD(ByVal value As String, QueryOption As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        If QueryOption = "C" Then '"CONTAINS
          M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '"EQUAL
          ' An empty code lands here as plain Equals. A Nothing code does too, because VB string
          ' comparison treats Nothing as equal to String.Empty.
          M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '"STARTS_WITH"
          M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then '"ENDS_WITH"
          M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then '"EQUALSNOCASE
          ' "ENC" gives equality with the same True flag as
          ' SetWhere_Ref_Vendor_Invoice_Sts_CD_EqualsNoCase.
          M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", Value, "String", DataqueryOps._Equals, True)
        End If
      End If
    End Sub

    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_IsNull()
      ' Adds the criterion unconditionally, with String.Empty as the value; only the IsNull
      ' operator carries the test.
      M_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    'Name_TX (COLUMN)
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
      ' Same blank-input guard and operator set as the status code column; only the column name
      ' differs.
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps._Equals)
      End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps.StartsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps.EndsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps._Equals, True)
      End If
    End Sub
    ''' <summary>
    ''' Dispatches exactly like SetWhere_Ref_Vendor_Invoice_Sts_CD, including adding nothing for an
    ''' unknown code.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, QueryOption As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        If QueryOption = "C" Then '"CONTAINS
          M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '"EQUAL
          M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '"STARTS_WITH"
          M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then '"ENDS_WITH"
          M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then '"EQUALSNOCASE
          M_DataQuery.AddCriteria("Name_TX", Value, "String", DataqueryOps._Equals, True)
        End If
      End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
      M_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    'Creat_DT (COLUMN)
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
      ' IsDate is checked after the blank test, so text like "abc" adds nothing instead of making
      ' CDate throw. Both functions read the text by the current culture, so the same string can
      ' parse differently under other regional settings.
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
        ' TruncDate is left unset here, unlike SetWhere_Creat_DT_DateTrunc, which sets it to True.
        M_DataQuery.AddCriteria("Creat_DT", CDate(Value), "DateTime", DataqueryOps._Equals)
      End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      ' Passes True for TruncDateField, so the short overload always asks for truncation.
      SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue gets the blank test. EndValue relies on IsDate alone, which returns False
    ''' for Nothing or blank text.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
        ' With both ends valid, this builds a Between criterion. If EndValue is Nothing or "abc",
        ' this test fails and the next branch turns the call into an exact match on StartValue. If
        ' StartValue is not a date, nothing is added.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
          ' The object returned by NewQueryCriteria is filled through With and is not kept in a
          ' local.
          With M_DataQuery.NewQueryCriteria()
            .colname = "Creat_DT"
            .value = CDate(StartValue)
            .Endvalue = CDate(EndValue)
            .Op = DataqueryOps.Between
            .TruncDate = TruncDateField
          End With
        ElseIf IsDate(StartValue) Then
          ' Fallback when only the start parses: equality on StartValue, still honouring
          ' TruncDateField.
          With M_DataQuery.NewQueryCriteria()
            .colname = "Creat_DT"
            .value = CDate(StartValue)
            .Op = DataqueryOps._Equals
            .TruncDate = TruncDateField
            .DataType = "DateTime"
          End With
        End If
      End If
    End Sub

    ''' <summary>
    ''' Same parse guard as SetWhere_Creat_DT_Equals, but it always sets TruncDate to True and
    ''' builds the criterion through NewQueryCriteria rather than AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
        With M_DataQuery.NewQueryCriteria()
          .colname = "Creat_DT"
          .value = CDate(Value)
          .Op = DataqueryOps._Equals
          .TruncDate = True
          .DataType = "DateTime"
        End With
      End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, so no parsing or blank check happens and the criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
      M_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Passes "DateTime" as the type with an empty value; the IsNull operator carries the test.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
      M_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    'Creat_BY (COLUMN)
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
      ' Creat_BY uses the same string pattern: blank input is skipped, and every operator except
      ' Equals passes True as the fifth argument.
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps._Equals)
      End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps.StartsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps.EndsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps._Equals, True)
      End If
    End Sub
    ''' <summary>
    ''' Same code table as the other dispatchers; an empty or Nothing code means plain Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, QueryOption As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        If QueryOption = "C" Then '"CONTAINS
          M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '"EQUAL
          M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '"STARTS_WITH"
          M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then '"ENDS_WITH"
          M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then '"EQUALSNOCASE
          M_DataQuery.AddCriteria("Creat_BY", Value, "String", DataqueryOps._Equals, True)
        End If
      End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
      M_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    'Mod_DT (COLUMN)
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
      ' Mirrors Creat_DT: Mod_DT text must pass IsDate before CDate runs.
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
        M_DataQuery.AddCriteria("Mod_DT", CDate(Value), "DateTime", DataqueryOps._Equals)
      End If
    End Sub

    ''' <summary>
    ''' Short overload; TruncDateField is passed as True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same fallback rules as SetWhere_Creat_DT_Range: a bad or missing EndValue reduces the filter
    ''' to equality on StartValue.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
          With M_DataQuery.NewQueryCriteria()
            .colname = "Mod_DT"
            .value = CDate(StartValue)
            .Endvalue = CDate(EndValue)
            .Op = DataqueryOps.Between
            .TruncDate = TruncDateField
          End With
        ElseIf IsDate(StartValue) Then
          With M_DataQuery.NewQueryCriteria()
            .colname = "Mod_DT"
            .value = CDate(StartValue)
            .Op = DataqueryOps._Equals
            .TruncDate = TruncDateField
            .DataType = "DateTime"
          End With
        End If
      End If
    End Sub

    ''' <summary>
    ''' Always sets TruncDate to True, unlike SetWhere_Mod_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsDate(Value) Then
        With M_DataQuery.NewQueryCriteria()
          .colname = "Mod_DT"
          .value = CDate(Value)
          .Op = DataqueryOps._Equals
          .TruncDate = True
          .DataType = "DateTime"
        End With
      End If
    End Sub

    ''' <summary>
    ''' No validation; any DateTime, including DateTime.MinValue, is added as given.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
      M_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Unconditional, like the other IsNull methods.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
      M_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    'Mod_BY (COLUMN)
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
      ' Mod_BY follows the same string guard and operators as the other text columns.
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps._Equals)
      End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps.StartsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps.EndsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps._Equals, True)
      End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Mod_BY with the same code table; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, QueryOption As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        If QueryOption = "C" Then '"CONTAINS
          M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '"EQUAL
          M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '"STARTS_WITH"
          M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then '"ENDS_WITH"
          M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then '"EQUALSNOCASE
          M_DataQuery.AddCriteria("Mod_BY", Value, "String", DataqueryOps._Equals, True)
        End If
      End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
      M_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    'Activ_YN (COLUMN)
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
      ' Activ_YN is handled as free text. Nothing restricts the value to particular letters, so
      ' "Yes" is passed through unchanged.
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps._Equals)
      End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps.StartsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps.EndsWith, True)
      End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps._Equals, True)
      End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other columns; with "C", a value such as "Y" becomes a contains
    ''' criterion rather than an exact one.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, QueryOption As String)
      If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) Then
        If QueryOption = "C" Then '"CONTAINS
          M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '"EQUAL
          M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '"STARTS_WITH"
          M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then '"ENDS_WITH"
          M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then '"EQUALSNOCASE
          M_DataQuery.AddCriteria("Activ_YN", Value, "String", DataqueryOps._Equals, True)
        End If
      End If
    End Sub

    ''' <summary>
    ''' Adds the null test for Activ_YN with no input check.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
      M_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region
End Class
