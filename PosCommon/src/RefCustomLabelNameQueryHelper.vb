''' <summary>
''' Builds the filter and default sort order for queries over custom label name records, on top of
''' the query object `m_DataQuery` inherited from `GalriVik.BaseQueryHelper`. Callers create the
''' helper and then call any mix of `SetWhere_` methods, each of which may add one criterion to that
''' shared query. The methods come in the same families for each column: string matches (exact,
''' contains, starts with, ends with, no-case equals), a dispatcher that picks one of those from a
''' short option code, date equality, range and comparison filters, and null tests. Every
''' value-taking method silently adds nothing when its input is blank or not a date, so unfilled
''' search fields simply drop out of the query.
''' </summary>
Public Class RefCustomLabelNameQueryHelper
  Inherits GalriVik.BaseQueryHelper

  Public Sub New()
    MyBase.New()
    ' The default sort is set before any criteria exist, so every query built from this helper is
    ' ordered by the name text column unless the caller changes `OrderBy` afterwards.
    OrderBy = "Name_tx"
  End Sub

  Public Sub SetWhere_Ref_Label_Name_CD_Equals(value As String)
    ' The guard rejects Nothing, an empty string and whitespace-only input: for example `"   "`
    ' trims to `""`, so no criterion is added. The check uses the trimmed text, but the untrimmed
    ' value is what gets passed to `AddCriteria`.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      ' Plain equals calls `AddCriteria` with four arguments. The no-case variant further down
      ' differs only by the extra `True`.
      m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Ref_Label_Name_CD_Contains(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      ' Contains, starts-with and ends-with all pass `True` as the fifth argument, the same flag
      ' that separates `EqualsNoCase` from `Equals`.
      m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Ref_Label_Name_CD_StartsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Ref_Label_Name_CD_EndsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Ref_Label_Name_CD_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      ' Same column and operator as `SetWhere_Ref_Label_Name_CD_Equals`; the only difference is
      ' the trailing `True` argument.
      m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' `QueryOption` picks one of the single-purpose methods above by code: `"C"` contains, `"E"`
  ''' equals, `"SW"` starts with, `"EW"` ends with, `"ENC"` equals with the `True` flag. Any other
  ''' code, such as `"X"`, adds no criterion and raises no error.
  ''' </summary>
  Public Sub SetWhere_Ref_Label_Name_CD(value As String, QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Ref_Label_Name_CD_IsNull()
    ' Null tests take no input and have no guard, so each call always adds a criterion; calling
    ' twice adds it twice.
    m_DataQuery.AddCriteria("Ref_Label_Name_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' The name text column gets the same guard and the same five string operators as the label code
  ''' column. It is also the default sort column set in the constructor.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Equals(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Name_TX_Contains(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Name_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Name_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Dispatches on the same option codes as `SetWhere_Ref_Label_Name_CD`; an unknown code is
  ''' ignored here too.
  ''' </summary>
  Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_Creat_DT_Equals(value As String)
    ' Besides the blank check, `IsDate` must accept the text before `CDate` converts it. Both
    ' follow the current culture's date formats, so text such as `"abc"` adds nothing instead of
    ' throwing.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
    ' The two-argument overload always truncates, passing `True` as `TruncDateField`.
    SetWhere_Creat_DT_Range(StartValue, EndValue, True)
  End Sub

  Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    ' Only the start value is checked for blank; a blank start adds nothing, whatever the end
    ' value is.
    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
      ' `IsDate(Nothing)` is False, so a missing or unparsable end value skips the range and falls
      ' through to the single-date branch below.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        ' `AddCriteria` as called in this class takes no end value or truncation flag, so the
        ' criterion object from `NewQueryCriteria` is filled in field by field instead.
        Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "Creat_DT"
        crit.value = CDate(StartValue)
        crit.Endvalue = CDate(EndValue)
        crit.op = GalriVik.DataqueryOps.Between
        crit.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "Creat_DT"
        crit.value = CDate(StartValue)
        crit.op = GalriVik.DataqueryOps._Equals
        crit.TruncDate = TruncDateField
        crit.DataType = "DateTime"
      End If
    End If
  End Sub
  ''' <summary>
  ''' Builds the same criterion as the single-date branch of `SetWhere_Creat_DT_Range`, but with
  ''' truncation always on rather than chosen by the caller.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
      crit.colname = "Creat_DT"
      crit.value = CDate(value)
      crit.op = GalriVik.DataqueryOps._Equals
      crit.TruncDate = True
      crit.DataType = "DateTime"
    End If
  End Sub
  ''' <summary>
  ''' Comparison filters take a `Date` directly, so there is no blank or parse check; the caller
  ''' must supply a real date.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
  End Sub

  Public Sub SetWhere_Creat_DT_LessThan(value As Date)
    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_Creat_DT_IsNull()
    ' The date null test passes `"DateTime"` as the type, unlike the string columns, even though
    ' its value argument is a string.
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' The creator column gets the same string-filter family, with the same blank-input guard, as the
  ''' other text columns.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Equals(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_Contains(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_StartsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_EndsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same option codes as the other dispatchers: `"C"`, `"E"` or empty, `"SW"`, `"EW"`, `"ENC"`;
  ''' anything else adds nothing.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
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

  Public Sub SetWhere_Creat_BY_IsNull()
    m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' The modification-date methods repeat the creation-date logic on `Mod_DT` column for column. A
  ''' change to one set usually needs the same change in the other to keep filtering consistent.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Equals(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
    ' Like the creation-date overload, the short form always passes `True` for truncation.
    SetWhere_Mod_DT_Range(StartValue, EndValue, True)
  End Sub

  Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    ' As with creation dates, a blank start adds nothing, and a start with an unparsable or
    ' missing end becomes single-date equality.
    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        ' Filled in directly for the same reason as the creation-date range: the end value and
        ' truncation flag have no `AddCriteria` parameter here.
        Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "Mod_DT"
        crit.value = CDate(StartValue)
        crit.Endvalue = CDate(EndValue)
        crit.op = GalriVik.DataqueryOps.Between
        crit.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "Mod_DT"
        crit.value = CDate(StartValue)
        crit.op = GalriVik.DataqueryOps._Equals
        crit.TruncDate = TruncDateField
        crit.DataType = "DateTime"
      End If
    End If
  End Sub
  ''' <summary>
  ''' Equality on `Mod_DT` with truncation forced on, built the same way as
  ''' `SetWhere_Creat_DT_DateTrunc`.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
      crit.colname = "Mod_DT"
      crit.value = CDate(value)
      crit.op = GalriVik.DataqueryOps._Equals
      crit.TruncDate = True
      crit.DataType = "DateTime"
    End If
  End Sub
  ''' <summary>
  ''' No validation; each call adds one `GreaterThan` criterion on `Mod_DT` for the given `Date`.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Combining this with `SetWhere_Mod_DT_GreaterThan` yields two separate criteria rather than a
  ''' single range criterion.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_LessThan(value As Date)
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_Mod_DT_IsNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' The modifier column follows the same string-filter pattern and guard as `Creat_BY`.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Equals(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_Contains(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_StartsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_EndsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Option codes map as in `SetWhere_Creat_BY`, including empty or Nothing meaning plain equals.
  ''' </summary>
  Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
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

  Public Sub SetWhere_Mod_BY_IsNull()
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub


  ''' <summary>
  ''' `Activ_YN` is filtered as a string with the full operator set, including contains and ends
  ''' with. Nothing here restricts the value to particular letters, so any non-blank text is sent on
  ''' as given.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_Contains(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_StartsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_EndsWith(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same dispatch as the other string columns; a blank value or an unrecognised code leaves the
  ''' query unchanged.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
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
  ''' Like the other null tests, this always adds a criterion and ignores any earlier `Activ_YN`
  ''' filters set on the same query.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IsNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub
End Class
