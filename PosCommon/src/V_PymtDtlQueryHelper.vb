' Builds filter criteria for one query. Every public method takes a value for a fixed column,
' checks and converts it, and then either calls AddCriteria on the shared m_DataQuery object or
' fills in a criterion object obtained from NewQueryCriteria. Numeric columns convert text to
' Decimal, and their Equals helpers skip zero. Date columns need text that passes IsDate, and text
' columns add pattern operators and a short option-code dispatcher. Input that fails a check is
' dropped silently, with no exception and no criterion. Calls are independent, so a caller
' combines filters by making several calls, each configuring its own criteria.
Imports GalriVik

Public Class V_PymtDtlQueryHelper
  Inherits BaseQueryHelper

  ''' <summary>
  ''' Configures three criteria on objects returned by DataQuery.NewQueryCriteria rather than
  ''' calling AddCriteria: two equality tests on HouseChargeSale_ID, one per argument, and one test
  ''' requiring TransmitToScale_YN to equal the literal "A". Neither argument is checked for
  ''' Nothing, blank text or numeric form, unlike SetWhere_HouseChargeSale_ID_Equals, so "0" or an
  ''' empty string is assigned exactly as given. The three blocks run in this order, and each sets
  ''' its own parenthesis flags and DataQueryCriteriaCondition.
  ''' </summary>
  Public Sub SetWherePaymentsIn(ByVal value As String, ByVal value2 As String)


    ' The first HouseChargeSale_ID test sets StartParen and is marked _Or. The next block sets
    ' EndParen, so the two HouseChargeSale_ID tests sit between one opening and one closing
    ' parenthesis flag.
    Dim qcm2 As DataQueryCriteria
    qcm2 = DataQuery.NewQueryCriteria
    With qcm2
      .colname = "HouseChargeSale_ID"
      .value = value
      .op = DataqueryOps._Equals
      .StartParen = True
      .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
    End With

    ' The second test compares against value2 and closes the parenthesis opened above. Its
    ' condition is _And, where the first block's is _Or.
    Dim qcm3 As DataQueryCriteria
    qcm3 = DataQuery.NewQueryCriteria
    With qcm3
      .colname = "HouseChargeSale_ID"
      .value = value2
      .op = DataqueryOps._Equals
      .EndParen = True
      .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
    End With


    ' The status test is built last, never sets StartParen and sets EndParen to False explicitly.
    ' Its value is the fixed text "A" and takes no caller input.
    Dim qcm1 As DataQueryCriteria
    qcm1 = DataQuery.NewQueryCriteria
    With qcm1
      .colname = "TransmitToScale_YN"
      .value = "A"
      .op = DataqueryOps._Equals
      .EndParen = False
      .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
    End With
  End Sub

#Region "Helpers for Pymt_Dtl_ID"

  ''' <summary>
  ''' Adds Pymt_Dtl_ID = value only for a non-blank numeric string whose value is not zero; anything
  ''' else adds nothing and raises no error. Traces: "42" passes IsNumeric, converts to Double 42,
  ''' is non-zero and is added as Decimal 42. "0" and "0.00" both convert to Double 0 and are
  ''' skipped. "abc" fails IsNumeric, and "   " fails the trimmed-empty test. Because zero means "no
  ''' filter" here, an equality on zero cannot be built through this method.
  ''' </summary>
  Public Sub SetWhere_Pymt_Dtl_ID_Equals(ByVal value As String)
    ' The Is Nothing test has to come first: AndAlso stops before value.Trim, which would throw on
    ' a Nothing string.
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      ' The Double conversion serves only the zero check. The criterion receives a separate
      ' Decimal conversion, with the Decimal type name as its data-type argument.
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("Pymt_Dtl_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Adds Pymt_Dtl_ID &lt;&gt; value for any non-blank numeric string, zero included: "0" adds
  ''' Pymt_Dtl_ID &lt;&gt; 0, where the Equals helper would add nothing. IsNullOrWhiteSpace rejects
  ''' Nothing, empty and all-space input in one test, which matches the inputs the trimmed check
  ''' rejects.
  ''' </summary>
  Public Sub SetWhere_Pymt_Dtl_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("Pymt_Dtl_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Validates like NotEquals (non-blank, numeric, zero allowed), but hands AddCriteria the
  ''' original string rather than a Decimal, with only the Decimal type name attached. So "5" is
  ''' passed as the text "5", while the Equals and NotEquals helpers pass the converted number.
  ''' </summary>
  Public Sub SetWhere_Pymt_Dtl_ID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("Pymt_Dtl_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' This and the next two comparisons take an already typed Decimal, so no validation runs. Every
  ''' value, zero and negatives included, becomes a criterion. A caller holding text has to convert
  ''' it first or use the string-based GreaterThan.
  ''' </summary>
  Public Sub SetWhere_Pymt_Dtl_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("Pymt_Dtl_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_Pymt_Dtl_ID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("Pymt_Dtl_ID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_Pymt_Dtl_ID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("Pymt_Dtl_ID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_Pymt_Dtl_ID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_Pymt_Dtl_ID_In instead", False)>
  Public Sub SetWhere_Pymt_Dtl_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    ' Forwards the string list to the generic In with T = String. A Nothing or empty list
    ' therefore adds nothing instead of failing, and each entry keeps its own text.
    SetWhere_Pymt_Dtl_ID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Builds an IN criterion from any sequence by turning each element into text. For example, a
  ''' List(Of Object) holding 5, DBNull.Value and 7 yields StaticInValues "5" and "7". A Nothing or
  ''' empty sequence adds nothing. DataType is the String name even though the other Pymt_Dtl_ID
  ''' helpers pass the Decimal name.
  ''' </summary>
  Public Sub SetWhere_Pymt_Dtl_ID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Pymt_Dtl_ID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        ' The list is cleared before filling, so only the elements of this call end up in
        ' StaticInValues.
        .StaticInValues.Clear()
        For Each value In values
          ' A sequence made only of Nothing or DBNull items passes the Any test but leaves
          ' StaticInValues empty. The criterion object still carries the column and the InQuery
          ' operator.
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' No caller value takes part. String.Empty is passed as the value, with the same Decimal type
  ''' name the other Pymt_Dtl_ID helpers use.
  ''' </summary>
  Public Sub SetWhere_Pymt_Dtl_ID_IsNull()
    m_DataQuery.AddCriteria("Pymt_Dtl_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Pymt_Dtl_ID_IsNotNull()
    m_DataQuery.AddCriteria("Pymt_Dtl_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Amnt_NR"

  ''' <summary>
  ''' Applies the same zero rule as the ID helpers, which on this column means a zero amount can't
  ''' be matched here. "0.00" is numeric, CDbl gives 0, and the call adds nothing. "12.50" adds
  ''' Amnt_NR = 12.50 as a Decimal. SetWhere_Amnt_NR_In accepts "0" as a list entry.
  ''' </summary>
  Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("Amnt_NR", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Zero is accepted here: "0" adds Amnt_NR &lt;&gt; 0. A signed string such as "-5" passes
  ''' IsNumeric and converts to Decimal -5.
  ''' </summary>
  Public Sub SetWhere_Amnt_NR_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("Amnt_NR", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The unconverted text goes to AddCriteria, so "10.5" is passed as the string "10.5" alongside
  ''' the Decimal type name. The text is never converted to a number in this class.
  ''' </summary>
  Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("Amnt_NR", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed Decimal comparisons skip all checks. Calling GreaterThanOrEqualTo(10) and
  ''' LessThanOrEqualTo(20) makes two separate AddCriteria calls on Amnt_NR, one per bound.
  ''' </summary>
  Public Sub SetWhere_Amnt_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("Amnt_NR", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_Amnt_NR_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("Amnt_NR", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_Amnt_NR_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("Amnt_NR", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_Amnt_NR_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_Amnt_NR_In instead", False)>
  Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_Amnt_NR_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Amounts are turned into text with ToString, so a Decimal such as 12.5D is formatted under the
  ''' current culture's number format before it enters StaticInValues with DataType String.
  ''' </summary>
  Public Sub SetWhere_Amnt_NR_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Amnt_NR"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        ' Elements are filtered one at a time. Nothing and DBNull entries are dropped, and the
        ' rest keep their input order.
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' Both null tests on Amnt_NR read no input. String.Empty is passed as the value, with the
  ''' Decimal type name.
  ''' </summary>
  Public Sub SetWhere_Amnt_NR_IsNull()
    m_DataQuery.AddCriteria("Amnt_NR", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Amnt_NR_IsNotNull()
    m_DataQuery.AddCriteria("Amnt_NR", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Creat_BY"

  ''' <summary>
  ''' Exact match on the given text, with no flag argument. The value is not trimmed, so " abc " is
  ''' compared with its spaces. Nothing, empty and all-space input add nothing.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' IsNullOrWhiteSpace covers Nothing, empty and all-space values, which are the same inputs the
  ''' Equals helper rejects with its trimmed test.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument. The plain
  ''' Equals helper omits it, and EqualsNoCase is the Equals call with that True added.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True: same column, value and
  ''' _Equals operator, with that flag set.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Routes one value to a single criterion by a short option code. The codes are tested in order
  ''' and the method returns after the first match, so at most one criterion is added per call.
  ''' Traces: "C" gives Contains, "E" gives Equals without the flag, "SW" gives StartsWith, "EW"
  ''' gives EndsWith, and "ENC" gives Equals with the flag. Any other code, such as "X", falls
  ''' through every test and adds nothing. A blank value returns before any code is examined.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' VB's = treats a Nothing string as equal to String.Empty. A Nothing or empty QueryOption
      ' therefore stops here and adds a plain Equals, which makes exact matching the default.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Creat_BY", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' The list must not be Nothing: Count is read directly, so a Nothing list raises a
  ''' NullReferenceException, unlike the generic In helpers that test for Nothing first. An empty
  ''' list adds nothing. Entries are neither filtered nor converted; the list object itself is
  ''' assigned to StaticInValues.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Creat_BY"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' The null tests on Creat_BY read no input. String.Empty is passed as the value, with the String
  ''' type name.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IsNull()
    m_DataQuery.AddCriteria("Creat_BY", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Creat_BY_IsNotNull()
    m_DataQuery.AddCriteria("Creat_BY", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Creat_DT"

  ''' <summary>
  ''' Adds Creat_DT = the parsed DateTime when the text passes IsDate; blank or non-date text adds
  ''' nothing. The criterion carries a DateTime, not the original string.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      ' IsDate and the CType conversion use the same VB date parsing, so text that IsDate accepts
      ' converts without raising.
      If IsDate(value) Then
        m_DataQuery.AddCriteria("Creat_DT", CType(value, DateTime), GetType(DateTime).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Mirrors Equals with NotEqual. All-space text is rejected by IsNullOrWhiteSpace before IsDate
  ''' runs.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsDate(value) Then
        m_DataQuery.AddCriteria("Creat_DT", CType(value, DateTime), GetType(DateTime).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Two-argument overload. It forwards with TruncDateField = True, so callers that don't choose
  ''' get a criterion with TruncDate set.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Creat_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Builds one criterion from a start and an optional end. If both parse, a between criterion
  ''' spans the pair. If the start parses and the end is Nothing, blank or unparseable, an equality
  ''' on the start alone is built. If the start is blank or invalid, nothing is built, whatever the
  ''' end holds. TruncDateField is copied onto the criterion in both shapes. The two dates are
  ''' neither compared nor swapped, so a start later than the end is passed through in that order.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    ' Only the start is checked for Nothing before Trim. The end goes straight to IsDate, which
    ' returns False for Nothing, so a Nothing end selects the single-date branch instead of
    ' failing.
    If Not StartValue Is Nothing AndAlso Not StartValue.Trim = String.Empty Then
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        ' The criterion comes from m_DataQuery.NewQueryCriteria and is filled in place; no
        ' AddCriteria call follows.
        Dim qcm As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        With qcm
          .colname = "Creat_DT"
          .value = CType(StartValue, DateTime)
          .Endvalue = CType(EndValue, DateTime)
          .op = DataqueryOps.between
          .TruncDate = TruncDateField
        End With
      ElseIf IsDate(StartValue) Then
        Dim qcm As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        With qcm
          .colname = "Creat_DT"
          .value = CType(StartValue, DateTime)
          .op = DataqueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = GetType(DateTime).Name
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Gives the same shape as the Range overload with a valid start, no usable end and
  ''' TruncDateField True: one equality criterion with TruncDate set. CDate is the same VB
  ''' conversion that CType(value, DateTime) performs elsewhere.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim()) Then
      If IsDate(value) Then
        Dim qcm As DataQueryCriteria
        qcm = m_DataQuery.NewQueryCriteria
        With qcm
          .colname = "Creat_DT"
          .value = CDate(value)
          .op = DataqueryOps._Equals
          .TruncDate = True
          .DataType = GetType(DateTime).Name
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed DateTime comparisons do no parsing and no blank check, and set no TruncDate flag. The
  ''' DateTime value, time of day included, is passed on unchanged.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
    m_DataQuery.AddCriteria("Creat_DT", value, GetType(DateTime).Name, DataqueryOps.GreaterThan)
  End Sub

  Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
    m_DataQuery.AddCriteria("Creat_DT", value, GetType(DateTime).Name, DataqueryOps.LessThan)
  End Sub

  ''' <summary>
  ''' The null tests on Creat_DT read no input. String.Empty is passed as the value, with the
  ''' DateTime type name.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNull()
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, GetType(DateTime).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Creat_DT_IsNotNull()
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, GetType(DateTime).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Mod_BY"

  ''' <summary>
  ''' Same pattern as the Creat_BY helpers, applied to Mod_BY. An exact match is added for any
  ''' non-blank text, and the text is passed untrimmed.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Rejects Nothing, empty and whitespace-only values in one call. Any other text, including text
  ''' padded with spaces, is compared as given.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' The pattern operators pass True as the extra AddCriteria argument. A value of "%" or "_" is
  ''' passed as literal text, with no escaping or wildcard handling in this method.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' Identical to SetWhere_Mod_BY_Equals except for the trailing True argument.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Mod_BY, with the same order and codes as the Creat_BY version. For
  ''' example, ("smith", "SW") adds one StartsWith criterion and returns. ("smith", "sw") adds
  ''' nothing unless the project compares strings case-insensitively, because the tests use VB's =
  ''' operator.
  ''' </summary>
  Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' An empty or Nothing option ends here as a plain Equals, so the later ENC test is reached
      ' only by the literal "ENC".
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Mod_BY", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' Count is read without a Nothing check, so the list must exist. A list with entries is assigned
  ''' as StaticInValues, with no removal of blank or duplicate strings.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Mod_BY"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value. The result depends only on the IsNull or IsNotNull
  ''' operator.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IsNull()
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Mod_BY_IsNotNull()
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Mod_DT"

  ''' <summary>
  ''' Mod_DT equality for text that passes IsDate. Unparseable text such as "not a date" is dropped
  ''' with no error.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsDate(value) Then
        m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), GetType(DateTime).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Negated form of the Equals helper. The converted DateTime is passed, and whitespace-only input
  ''' is rejected first.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsDate(value) Then
        m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), GetType(DateTime).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Defaults TruncDateField to True by forwarding to the three-argument overload.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Mod_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Three outcomes depend on which of the two strings parse. Both parse: one between criterion
  ''' from start to end. Only the start parses: one equality on the start. The start is blank,
  ''' Nothing or invalid: no criterion, even when the end is a valid date.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    If Not StartValue Is Nothing AndAlso Not StartValue.Trim = String.Empty Then
      ' Both strings are converted with CType after IsDate has accepted them, so neither
      ' conversion runs on text IsDate rejected.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        Dim qcm As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        With qcm
          .colname = "Mod_DT"
          .value = CType(StartValue, DateTime)
          .Endvalue = CType(EndValue, DateTime)
          .op = DataqueryOps.between
          .TruncDate = TruncDateField
        End With
      ElseIf IsDate(StartValue) Then
        Dim qcm As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        With qcm
          .colname = "Mod_DT"
          .value = CType(StartValue, DateTime)
          .op = DataqueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = GetType(DateTime).Name
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Shortcut for an equality on one date with TruncDate always True. It has no counterpart that
  ''' turns the flag off, so callers wanting an untruncated single-date criterion can pass False to
  ''' the Range overload with only a start.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim()) Then
      If IsDate(value) Then
        Dim qcm As DataQueryCriteria
        qcm = m_DataQuery.NewQueryCriteria
        With qcm
          .colname = "Mod_DT"
          .value = CDate(value)
          .op = DataqueryOps._Equals
          .TruncDate = True
          .DataType = GetType(DateTime).Name
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Takes a DateTime directly, so nothing is validated and DateTime.MinValue is passed on like any
  ''' other value.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
    m_DataQuery.AddCriteria("Mod_DT", value, GetType(DateTime).Name, DataqueryOps.GreaterThan)
  End Sub

  Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
    m_DataQuery.AddCriteria("Mod_DT", value, GetType(DateTime).Name, DataqueryOps.LessThan)
  End Sub

  ''' <summary>
  ''' No input is read. String.Empty and the DateTime type name go to AddCriteria with the IsNull
  ''' operator.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_IsNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, GetType(DateTime).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Mod_DT_IsNotNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, GetType(DateTime).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Activ_YN"

  ''' <summary>
  ''' Exact match on Activ_YN for any non-blank text. The text is not restricted to "Y" or "N", so
  ''' "Yes" is passed through as given.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Rejects Nothing and whitespace-only input; anything else adds Activ_YN &lt;&gt; value.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Pattern search with the extra True argument. The method accepts any non-blank text.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' Fixed-value shortcut: adds Activ_YN = "Y" with no flag argument and no input to validate.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Is_Y()
    m_DataQuery.AddCriteria("Activ_YN", "Y", GetType(String).Name, DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' Counterpart to Is_Y with the constant "N". Calling both adds two criteria, one for each
  ''' constant.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Is_N()
    m_DataQuery.AddCriteria("Activ_YN", "N", GetType(String).Name, DataqueryOps._Equals)
  End Sub

  ''' <summary>
  ''' StartsWith with the True flag, guarded by the same trimmed non-empty test as the other
  ''' Activ_YN text helpers.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Option-code routing for Activ_YN. ("Y", "E") and ("Y", "") both add a plain Equals, ("Y",
  ''' "ENC") adds Equals with the flag, and ("Y", "Q") adds nothing.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Activ_YN", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' Expects a non-Nothing list, since Count is read directly. For example, a list of "Y" and "N"
  ''' is assigned as-is to StaticInValues with the InQuery operator.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Activ_YN"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the String type name; only the operator differs
  ''' between this method and IsNotNull.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IsNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Activ_YN_IsNotNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Cust_ID"

  ''' <summary>
  ''' Same validation as the other numeric Equals helpers. " 0 " trims to non-empty but is numeric
  ''' zero and is skipped, and "1001" adds Cust_ID = 1001 as a Decimal.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      ' Zero is rejected only here; the NotEquals and GreaterThan helpers below accept it.
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("Cust_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Accepts any numeric text, "0" included, and adds the Decimal form with NotEqual.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("Cust_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The numeric check guards the input, but the string itself is what AddCriteria receives. "7" is
  ''' passed as text with the Decimal type name.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("Cust_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed Decimal bound with no checks. Paired with LessThanOrEqualTo, it gives two Cust_ID
  ''' criteria that together describe an inclusive range.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("Cust_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_Cust_ID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("Cust_ID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_Cust_ID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("Cust_ID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_Cust_ID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_Cust_ID_In instead", False)>
  Public Sub SetWhere_Cust_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    ' Thin forwarder to the generic In with T = String. It inherits the Nothing-tolerant
    ' behaviour, so a Nothing list is ignored instead of raising.
    SetWhere_Cust_ID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Generic IN helper for Cust_ID. For example, an array of Decimal {1D, 2D} becomes
  ''' StaticInValues "1" and "2" through ToString, and DataType is set to the String name.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Cust_ID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        ' Each element is boxed for IsDBNull. Nothing and DBNull are skipped, so database nulls
        ' read into a List(Of Object) do not become text entries.
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' IsNull on Cust_ID: no input, String.Empty as the value, Decimal type name.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_IsNull()
    m_DataQuery.AddCriteria("Cust_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Cust_ID_IsNotNull()
    m_DataQuery.AddCriteria("Cust_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Ref_Sale_Pay_CD"

  ''' <summary>
  ''' Text equality on Ref_Sale_Pay_CD with no case flag. Input that is Nothing or only spaces adds
  ''' nothing.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Negated equality. The IsNullOrWhiteSpace guard gives the same accept and reject set as the
  ''' trimmed check used by Equals.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Pay_CD_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains with the True flag. The text is sent untrimmed, so "AB " is searched for with its
  ''' trailing space.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' EqualsNoCase adds the same criterion as Equals plus the trailing True.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Dispatcher with the codes C, E, SW, EW and ENC. Exactly one AddCriteria call is made for a
  ''' recognised code and none for others. A value that is only spaces returns before the code is
  ''' read.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' Nothing and String.Empty both compare equal to String.Empty under VB's =, so either
      ' selects exact matching.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' The list is read with Count and so must not be Nothing. Non-empty lists go to StaticInValues
  ''' with InQuery, and an empty list is a no-op.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Ref_Sale_Pay_CD"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the String type name and the IsNull operator.
  ''' </summary>
  Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
    m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
    m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Pymt_Pay_Name_TX"

  ''' <summary>
  ''' Exact match on Pymt_Pay_Name_TX. The given text, spaces included, is passed without trimming.
  ''' </summary>
  Public Sub SetWhere_Pymt_Pay_Name_TX_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Rejects Nothing, empty and whitespace-only text, then adds the NotEqual criterion.
  ''' </summary>
  Public Sub SetWhere_Pymt_Pay_Name_TX_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains, StartsWith and EndsWith on this column all add the extra True argument, like the
  ''' pattern helpers on every other text column here.
  ''' </summary>
  Public Sub SetWhere_Pymt_Pay_Name_TX_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' StartsWith variant. For example, "Cash" adds a StartsWith criterion with the value "Cash" and
  ''' the flag set.
  ''' </summary>
  Public Sub SetWhere_Pymt_Pay_Name_TX_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  ''' <summary>
  ''' EndsWith variant, guarded by the same trimmed non-empty check.
  ''' </summary>
  Public Sub SetWhere_Pymt_Pay_Name_TX_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  Public Sub SetWhere_Pymt_Pay_Name_TX_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Routes (value, option) to one criterion. "C" adds Contains, "SW" StartsWith, "EW" EndsWith and
  ''' "ENC" flagged Equals. "E", "" or Nothing adds unflagged Equals, and anything else adds
  ''' nothing.
  ''' </summary>
  Public Sub SetWhere_Pymt_Pay_Name_TX(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' The test for the empty option sits here, before SW, EW and ENC, which makes the unflagged
      ' Equals the fallback for a missing option.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' The list is used directly: no Nothing check, no filtering of blanks. For example, a two-item
  ''' list goes to StaticInValues unchanged with the InQuery operator.
  ''' </summary>
  Public Sub SetWhere_Pymt_Pay_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Pymt_Pay_Name_TX"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' IsNull criterion for Pymt_Pay_Name_TX; String.Empty is passed as the value.
  ''' </summary>
  Public Sub SetWhere_Pymt_Pay_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Pymt_Pay_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Pymt_Pay_Name_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Pay_DT"

  ''' <summary>
  ''' Equality on Pay_DT for text that IsDate accepts. The text is converted to DateTime before the
  ''' call.
  ''' </summary>
  Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsDate(value) Then
        m_DataQuery.AddCriteria("Pay_DT", CType(value, DateTime), GetType(DateTime).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Whitespace-only text is filtered by IsNullOrWhiteSpace, and non-date text by IsDate. Otherwise
  ''' a NotEqual criterion on the parsed DateTime is added.
  ''' </summary>
  Public Sub SetWhere_Pay_DT_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsDate(value) Then
        m_DataQuery.AddCriteria("Pay_DT", CType(value, DateTime), GetType(DateTime).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Defaults TruncDateField to True.
  ''' </summary>
  Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Pay_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Builds a between criterion when both strings parse, and falls back to equality on the start
  ''' when only the start parses. For example, a valid start with an end of "" yields one _Equals
  ''' criterion on the start date with DataType set to the DateTime name.
  ''' </summary>
  Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    ' A blank start stops the method here even when the end is a valid date, so an open range with
    ' only an end cannot be expressed through this method.
    If Not StartValue Is Nothing AndAlso Not StartValue.Trim = String.Empty Then
      ' Both the value and Endvalue are set only in this branch. The single-date branch leaves
      ' Endvalue unassigned.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        Dim qcm As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        With qcm
          .colname = "Pay_DT"
          .value = CType(StartValue, DateTime)
          .Endvalue = CType(EndValue, DateTime)
          .op = DataqueryOps.between
          .TruncDate = TruncDateField
        End With
      ElseIf IsDate(StartValue) Then
        Dim qcm As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        With qcm
          .colname = "Pay_DT"
          .value = CType(StartValue, DateTime)
          .op = DataqueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = GetType(DateTime).Name
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Equality on one Pay_DT date with TruncDate forced to True. It gives the same criterion as the
  ''' Range overload with a valid start and no usable end.
  ''' </summary>
  Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim()) Then
      If IsDate(value) Then
        Dim qcm As DataQueryCriteria
        qcm = m_DataQuery.NewQueryCriteria
        With qcm
          .colname = "Pay_DT"
          .value = CDate(value)
          .op = DataqueryOps._Equals
          .TruncDate = True
          .DataType = GetType(DateTime).Name
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed DateTime comparisons: no checks, no TruncDate flag, and the full DateTime is passed.
  ''' </summary>
  Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As DateTime)
    m_DataQuery.AddCriteria("Pay_DT", value, GetType(DateTime).Name, DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' LessThan counterpart. Pairing it with GreaterThan gives two exclusive bounds as separate
  ''' criteria.
  ''' </summary>
  Public Sub SetWhere_Pay_DT_LessThan(ByVal value As DateTime)
    m_DataQuery.AddCriteria("Pay_DT", value, GetType(DateTime).Name, DataqueryOps.LessThan)
  End Sub

  ''' <summary>
  ''' No input: String.Empty and the DateTime type name go to AddCriteria with IsNull.
  ''' </summary>
  Public Sub SetWhere_Pay_DT_IsNull()
    m_DataQuery.AddCriteria("Pay_DT", String.Empty, GetType(DateTime).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Pay_DT_IsNotNull()
    m_DataQuery.AddCriteria("Pay_DT", String.Empty, GetType(DateTime).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HousePymt_Sale_Dtl_ID"

  ''' <summary>
  ''' Numeric equality with the zero skip. "15" adds HousePymt_Sale_Dtl_ID = 15 as a Decimal, while
  ''' "0" and "" add nothing.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HousePymt_Sale_Dtl_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Accepts zero and negative numeric text, converting to Decimal before passing it with NotEqual.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymt_Sale_Dtl_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Passes the validated string itself, not a Decimal, with the Decimal type name.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymt_Sale_Dtl_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed bounds on this column: no validation, so any Decimal including 0 is used as given.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymt_Sale_Dtl_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymt_Sale_Dtl_ID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymt_Sale_Dtl_ID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HousePymt_Sale_Dtl_ID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HousePymt_Sale_Dtl_ID_In instead", False)>
  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    ' Forwards to the generic In with string elements. A Nothing list is ignored by the In
    ' method's own check.
    SetWhere_HousePymt_Sale_Dtl_ID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Builds the IN list from the string forms of the elements, skipping Nothing and DBNull.
  ''' DataType is the String name regardless of the element type T.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HousePymt_Sale_Dtl_ID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the Decimal type name.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_IsNull()
    m_DataQuery.AddCriteria("HousePymt_Sale_Dtl_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HousePymt_Sale_Dtl_ID_IsNotNull()
    m_DataQuery.AddCriteria("HousePymt_Sale_Dtl_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HouseCharge_Pymt_ID"

  ''' <summary>
  ''' Zero-skipping equality. "3" adds HouseCharge_Pymt_ID = 3, and "0.0" is numeric but zero, so it
  ''' adds nothing.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Pymt_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HouseCharge_Pymt_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' NotEqual with zero allowed. Text is converted with CType to Decimal after IsNumeric accepts
  ''' it.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Pymt_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseCharge_Pymt_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Greater-than on the raw validated text with the Decimal type name attached.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Pymt_ID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseCharge_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed inclusive lower bound. No checks, so the caller's Decimal is used as given.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Pymt_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseCharge_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HouseCharge_Pymt_ID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseCharge_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HouseCharge_Pymt_ID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseCharge_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HouseCharge_Pymt_ID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HouseCharge_Pymt_ID_In instead", False)>
  Public Sub SetWhere_HouseCharge_Pymt_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    ' Forwarder that lets an existing List(Of String) caller reach the generic In unchanged.
    SetWhere_HouseCharge_Pymt_ID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' IN criterion built by ToString on each element that is neither Nothing nor DBNull. An empty
  ''' sequence, or Nothing, adds no criterion.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Pymt_ID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HouseCharge_Pymt_ID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' No input: String.Empty and the Decimal type name with IsNull.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Pymt_ID_IsNull()
    m_DataQuery.AddCriteria("HouseCharge_Pymt_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HouseCharge_Pymt_ID_IsNotNull()
    m_DataQuery.AddCriteria("HouseCharge_Pymt_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HouseCharge_Return_Pymt_ID"

  ''' <summary>
  ''' Zero-skipping equality on HouseCharge_Return_Pymt_ID. "0" is dropped, so a caller cannot match
  ''' zero this way.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HouseCharge_Return_Pymt_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Accepts "0": adds HouseCharge_Return_Pymt_ID &lt;&gt; 0 as a Decimal.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseCharge_Return_Pymt_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Validated text is passed unconverted, with the Decimal type name as the data-type argument.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseCharge_Return_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed bound with no validation.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseCharge_Return_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseCharge_Return_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseCharge_Return_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HouseCharge_Return_Pymt_ID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HouseCharge_Return_Pymt_ID_In instead", False)>
  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_HouseCharge_Return_Pymt_ID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Element-wise conversion to text. For example, {10, DBNull.Value} yields StaticInValues "10"
  ''' only.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HouseCharge_Return_Pymt_ID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed with the Decimal type name; no caller input.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_IsNull()
    m_DataQuery.AddCriteria("HouseCharge_Return_Pymt_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HouseCharge_Return_Pymt_ID_IsNotNull()
    m_DataQuery.AddCriteria("HouseCharge_Return_Pymt_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HouseChargeSale_ID"

  ''' <summary>
  ''' The column SetWherePaymentsIn also filters on. Unlike that method, this one checks the text
  ''' and skips zero, so "0" adds nothing here but is assigned as given there.
  ''' </summary>
  Public Sub SetWhere_HouseChargeSale_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HouseChargeSale_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' NotEqual accepts zero and converts the text to Decimal.
  ''' </summary>
  Public Sub SetWhere_HouseChargeSale_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseChargeSale_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The validated string is passed as-is with the Decimal type name.
  ''' </summary>
  Public Sub SetWhere_HouseChargeSale_ID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseChargeSale_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed inclusive lower bound; every Decimal is accepted.
  ''' </summary>
  Public Sub SetWhere_HouseChargeSale_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseChargeSale_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HouseChargeSale_ID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseChargeSale_ID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HouseChargeSale_ID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseChargeSale_ID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HouseChargeSale_ID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HouseChargeSale_ID_In instead", False)>
  Public Sub SetWhere_HouseChargeSale_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_HouseChargeSale_ID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Generic IN helper: the Any check, then a cleared StaticInValues filled with ToString values,
  ''' dropping Nothing and DBNull elements.
  ''' </summary>
  Public Sub SetWhere_HouseChargeSale_ID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HouseChargeSale_ID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' IsNull with String.Empty as the value and the Decimal type name.
  ''' </summary>
  Public Sub SetWhere_HouseChargeSale_ID_IsNull()
    m_DataQuery.AddCriteria("HouseChargeSale_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HouseChargeSale_ID_IsNotNull()
    m_DataQuery.AddCriteria("HouseChargeSale_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HousePymtSale_ID"

  ''' <summary>
  ''' Equality on HousePymtSale_ID for non-zero numeric text. "8" adds Decimal 8, and "abc", "" and
  ''' "0" add nothing.
  ''' </summary>
  Public Sub SetWhere_HousePymtSale_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HousePymtSale_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Zero-accepting NotEqual. The text is converted to Decimal first.
  ''' </summary>
  Public Sub SetWhere_HousePymtSale_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymtSale_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Greater-than with the unconverted but validated string.
  ''' </summary>
  Public Sub SetWhere_HousePymtSale_ID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymtSale_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed bound; no Nothing or range checks apply to a Decimal argument.
  ''' </summary>
  Public Sub SetWhere_HousePymtSale_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymtSale_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HousePymtSale_ID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymtSale_ID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HousePymtSale_ID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymtSale_ID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HousePymtSale_ID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HousePymtSale_ID_In instead", False)>
  Public Sub SetWhere_HousePymtSale_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_HousePymtSale_ID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Stringifies the elements into StaticInValues and skips Nothing and DBNull. A sequence with
  ''' only such elements leaves the list empty.
  ''' </summary>
  Public Sub SetWhere_HousePymtSale_ID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HousePymtSale_ID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the Decimal type name.
  ''' </summary>
  Public Sub SetWhere_HousePymtSale_ID_IsNull()
    m_DataQuery.AddCriteria("HousePymtSale_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HousePymtSale_ID_IsNotNull()
    m_DataQuery.AddCriteria("HousePymtSale_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HouseChargePOS_Sale_NR"

  ''' <summary>
  ''' Zero-skipping equality on HouseChargePOS_Sale_NR. "250" adds Decimal 250, while "0" and "  "
  ''' are skipped.
  ''' </summary>
  Public Sub SetWhere_HouseChargePOS_Sale_NR_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HouseChargePOS_Sale_NR", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' NotEqual with zero allowed, after IsNumeric and a Decimal conversion.
  ''' </summary>
  Public Sub SetWhere_HouseChargePOS_Sale_NR_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseChargePOS_Sale_NR", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Greater-than on the validated string without conversion.
  ''' </summary>
  Public Sub SetWhere_HouseChargePOS_Sale_NR_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseChargePOS_Sale_NR", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed inclusive lower bound with no validation.
  ''' </summary>
  Public Sub SetWhere_HouseChargePOS_Sale_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseChargePOS_Sale_NR", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HouseChargePOS_Sale_NR_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseChargePOS_Sale_NR", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HouseChargePOS_Sale_NR_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseChargePOS_Sale_NR", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HouseChargePOS_Sale_NR_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HouseChargePOS_Sale_NR_In instead", False)>
  Public Sub SetWhere_HouseChargePOS_Sale_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_HouseChargePOS_Sale_NR_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Builds the IN list from element text and skips Nothing and DBNull. DataType is set to the
  ''' String name.
  ''' </summary>
  Public Sub SetWhere_HouseChargePOS_Sale_NR_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HouseChargePOS_Sale_NR"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value; the Decimal type name matches the other helpers in this
  ''' region.
  ''' </summary>
  Public Sub SetWhere_HouseChargePOS_Sale_NR_IsNull()
    m_DataQuery.AddCriteria("HouseChargePOS_Sale_NR", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HouseChargePOS_Sale_NR_IsNotNull()
    m_DataQuery.AddCriteria("HouseChargePOS_Sale_NR", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HousePymtPOS_Sale_NR"

  ''' <summary>
  ''' Zero-skipping equality on HousePymtPOS_Sale_NR. For example, "12" adds Decimal 12 and "0.00"
  ''' adds nothing.
  ''' </summary>
  Public Sub SetWhere_HousePymtPOS_Sale_NR_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HousePymtPOS_Sale_NR", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Accepts zero and converts to Decimal before adding the NotEqual criterion.
  ''' </summary>
  Public Sub SetWhere_HousePymtPOS_Sale_NR_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymtPOS_Sale_NR", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Passes the validated text itself with the Decimal type name.
  ''' </summary>
  Public Sub SetWhere_HousePymtPOS_Sale_NR_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymtPOS_Sale_NR", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed lower bound. The Decimal is used as given.
  ''' </summary>
  Public Sub SetWhere_HousePymtPOS_Sale_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymtPOS_Sale_NR", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HousePymtPOS_Sale_NR_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymtPOS_Sale_NR", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HousePymtPOS_Sale_NR_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymtPOS_Sale_NR", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HousePymtPOS_Sale_NR_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HousePymtPOS_Sale_NR_In instead", False)>
  Public Sub SetWhere_HousePymtPOS_Sale_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_HousePymtPOS_Sale_NR_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' IN list from element text, with Nothing and DBNull elements dropped. A Nothing or empty
  ''' sequence adds nothing.
  ''' </summary>
  Public Sub SetWhere_HousePymtPOS_Sale_NR_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HousePymtPOS_Sale_NR"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' IsNull with String.Empty as the value.
  ''' </summary>
  Public Sub SetWhere_HousePymtPOS_Sale_NR_IsNull()
    m_DataQuery.AddCriteria("HousePymtPOS_Sale_NR", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HousePymtPOS_Sale_NR_IsNotNull()
    m_DataQuery.AddCriteria("HousePymtPOS_Sale_NR", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HouseCharge_Accounting_Link_ID"

  ''' <summary>
  ''' Text equality on HouseCharge_Accounting_Link_ID. The column is treated as text here, so "0001"
  ''' is matched as the string "0001", not as the number 1.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Accounting_Link_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Rejects Nothing and blank input, then adds a text NotEqual.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Accounting_Link_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains with the True flag, on the untrimmed text.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Accounting_Link_ID_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_HouseCharge_Accounting_Link_ID_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_HouseCharge_Accounting_Link_ID_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' Equality with the trailing True. Otherwise it is the same call as
  ''' SetWhere_HouseCharge_Accounting_Link_ID_Equals.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Option-code dispatcher. At most one criterion per call, chosen by the first matching code in
  ''' the order C, E or empty, SW, EW, ENC.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' A Nothing option counts as empty under VB's = and lands here as an unflagged Equals.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' The list must be non-Nothing because Count is read directly. Its entries go to StaticInValues
  ''' without conversion or filtering.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Accounting_Link_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HouseCharge_Accounting_Link_ID"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the String type name.
  ''' </summary>
  Public Sub SetWhere_HouseCharge_Accounting_Link_ID_IsNull()
    m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HouseCharge_Accounting_Link_ID_IsNotNull()
    m_DataQuery.AddCriteria("HouseCharge_Accounting_Link_ID", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HousePymt_Accounting_Link_ID"

  ''' <summary>
  ''' Text equality on HousePymt_Accounting_Link_ID, untrimmed, with no flag.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Accounting_Link_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' NotEqual after rejecting Nothing, empty and whitespace-only input.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Accounting_Link_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains with the extra True argument.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Accounting_Link_ID_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_HousePymt_Accounting_Link_ID_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_HousePymt_Accounting_Link_ID_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' Flagged variant of Equals; only the trailing True differs.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Routes one non-blank value through the option codes. For example, ("X1", "EW") adds one
  ''' EndsWith criterion, and ("X1", "Z") adds none.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' Exact match is the default: an empty or Nothing option is caught here before the later
      ' codes are tested.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' Requires a non-Nothing list. An empty list is a no-op, and otherwise the list goes to
  ''' StaticInValues with InQuery.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Accounting_Link_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HousePymt_Accounting_Link_ID"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the String type name.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Accounting_Link_ID_IsNull()
    m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HousePymt_Accounting_Link_ID_IsNotNull()
    m_DataQuery.AddCriteria("HousePymt_Accounting_Link_ID", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for PrePayment_Invoice_ID"

  ''' <summary>
  ''' Zero-skipping numeric equality on PrePayment_Invoice_ID. "77" adds Decimal 77, and "0" is
  ''' ignored.
  ''' </summary>
  Public Sub SetWhere_PrePayment_Invoice_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("PrePayment_Invoice_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Zero-accepting NotEqual with a Decimal conversion.
  ''' </summary>
  Public Sub SetWhere_PrePayment_Invoice_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("PrePayment_Invoice_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Greater-than with the validated text passed through.
  ''' </summary>
  Public Sub SetWhere_PrePayment_Invoice_ID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("PrePayment_Invoice_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed inclusive lower bound; no validation runs.
  ''' </summary>
  Public Sub SetWhere_PrePayment_Invoice_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("PrePayment_Invoice_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_PrePayment_Invoice_ID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("PrePayment_Invoice_ID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_PrePayment_Invoice_ID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("PrePayment_Invoice_ID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_PrePayment_Invoice_ID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_PrePayment_Invoice_ID_In instead", False)>
  Public Sub SetWhere_PrePayment_Invoice_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_PrePayment_Invoice_ID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Converts the elements to text for the IN list, skipping Nothing and DBNull. An empty or
  ''' Nothing input adds nothing.
  ''' </summary>
  Public Sub SetWhere_PrePayment_Invoice_ID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "PrePayment_Invoice_ID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' IsNull on PrePayment_Invoice_ID with String.Empty as the value.
  ''' </summary>
  Public Sub SetWhere_PrePayment_Invoice_ID_IsNull()
    m_DataQuery.AddCriteria("PrePayment_Invoice_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_PrePayment_Invoice_ID_IsNotNull()
    m_DataQuery.AddCriteria("PrePayment_Invoice_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for PrePaymentInvoiceNo_TX"

  ''' <summary>
  ''' Text equality on PrePaymentInvoiceNo_TX. This is text comparison, so "INV-5" and "inv-5" are
  ''' separate values as far as this call goes.
  ''' </summary>
  Public Sub SetWhere_PrePaymentInvoiceNo_TX_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' NotEqual after the whitespace check.
  ''' </summary>
  Public Sub SetWhere_PrePaymentInvoiceNo_TX_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains with the True flag, on the text as given.
  ''' </summary>
  Public Sub SetWhere_PrePaymentInvoiceNo_TX_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_PrePaymentInvoiceNo_TX_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_PrePaymentInvoiceNo_TX_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' The Equals call with the trailing True added.
  ''' </summary>
  Public Sub SetWhere_PrePaymentInvoiceNo_TX_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Option-code dispatcher. "C", "E", "SW", "EW" and "ENC" each add one criterion and return, and
  ''' unknown codes add none.
  ''' </summary>
  Public Sub SetWhere_PrePaymentInvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' Empty or Nothing options take this branch first, giving an unflagged exact match.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' The list is used directly after a Count check, so a Nothing list raises. Entries are not
  ''' trimmed or de-duplicated.
  ''' </summary>
  Public Sub SetWhere_PrePaymentInvoiceNo_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "PrePaymentInvoiceNo_TX"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the String type name.
  ''' </summary>
  Public Sub SetWhere_PrePaymentInvoiceNo_TX_IsNull()
    m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_PrePaymentInvoiceNo_TX_IsNotNull()
    m_DataQuery.AddCriteria("PrePaymentInvoiceNo_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HouseChargeInvoiceID"

  ''' <summary>
  ''' Zero-skipping equality on HouseChargeInvoiceID. "9" adds Decimal 9, and "0" adds nothing.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HouseChargeInvoiceID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' NotEqual accepts zero; the text is converted to Decimal.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseChargeInvoiceID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Greater-than with the raw validated text.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HouseChargeInvoiceID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed lower bound, unchecked.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseChargeInvoiceID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HouseChargeInvoiceID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseChargeInvoiceID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HouseChargeInvoiceID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HouseChargeInvoiceID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HouseChargeInvoiceID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HouseChargeInvoiceID_In instead", False)>
  Public Sub SetWhere_HouseChargeInvoiceID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_HouseChargeInvoiceID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' IN helper: ToString per element, with Nothing and DBNull dropped. StaticInValues is cleared
  ''' first so only this call's elements are present.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HouseChargeInvoiceID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' IsNull with String.Empty as the value and the Decimal type name.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceID_IsNull()
    m_DataQuery.AddCriteria("HouseChargeInvoiceID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HouseChargeInvoiceID_IsNotNull()
    m_DataQuery.AddCriteria("HouseChargeInvoiceID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HouseChargeInvoiceNo_TX"

  ''' <summary>
  ''' Text equality on HouseChargeInvoiceNo_TX. The value is not trimmed before it is passed.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceNo_TX_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' NotEqual after rejecting blank input.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceNo_TX_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains with the True flag.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceNo_TX_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_HouseChargeInvoiceNo_TX_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_HouseChargeInvoiceNo_TX_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' The flagged form of Equals.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceNo_TX_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Dispatcher by option code. For example, ("A10", "C") adds a Contains criterion, and ("A10",
  ''' "") adds an unflagged Equals.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' Because this test precedes ENC, an empty option never yields the flagged Equals.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' Count is read without a Nothing check. A non-empty list becomes StaticInValues for an InQuery
  ''' criterion.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceNo_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HouseChargeInvoiceNo_TX"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value.
  ''' </summary>
  Public Sub SetWhere_HouseChargeInvoiceNo_TX_IsNull()
    m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HouseChargeInvoiceNo_TX_IsNotNull()
    m_DataQuery.AddCriteria("HouseChargeInvoiceNo_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HousePymtInvoiceID"

  ''' <summary>
  ''' Zero-skipping equality on HousePymtInvoiceID. "5" adds Decimal 5, while "0" and "x" add
  ''' nothing.
  ''' </summary>
  Public Sub SetWhere_HousePymtInvoiceID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HousePymtInvoiceID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' NotEqual on the Decimal form; zero is allowed.
  ''' </summary>
  Public Sub SetWhere_HousePymtInvoiceID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymtInvoiceID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Greater-than with the unconverted text.
  ''' </summary>
  Public Sub SetWhere_HousePymtInvoiceID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymtInvoiceID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed lower bound; no checks.
  ''' </summary>
  Public Sub SetWhere_HousePymtInvoiceID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymtInvoiceID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HousePymtInvoiceID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymtInvoiceID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HousePymtInvoiceID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymtInvoiceID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HousePymtInvoiceID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HousePymtInvoiceID_In instead", False)>
  Public Sub SetWhere_HousePymtInvoiceID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_HousePymtInvoiceID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Generic IN on element text, skipping Nothing and DBNull. DataType is the String name.
  ''' </summary>
  Public Sub SetWhere_HousePymtInvoiceID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HousePymtInvoiceID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' IsNull with String.Empty as the value.
  ''' </summary>
  Public Sub SetWhere_HousePymtInvoiceID_IsNull()
    m_DataQuery.AddCriteria("HousePymtInvoiceID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HousePymtInvoiceID_IsNotNull()
    m_DataQuery.AddCriteria("HousePymtInvoiceID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HousePaymentInvoiceNo_TX"

  ''' <summary>
  ''' Text equality on HousePaymentInvoiceNo_TX, passed untrimmed.
  ''' </summary>
  Public Sub SetWhere_HousePaymentInvoiceNo_TX_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' NotEqual after the whitespace guard.
  ''' </summary>
  Public Sub SetWhere_HousePaymentInvoiceNo_TX_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains with the True flag.
  ''' </summary>
  Public Sub SetWhere_HousePaymentInvoiceNo_TX_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_HousePaymentInvoiceNo_TX_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_HousePaymentInvoiceNo_TX_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' Flagged Equals; the same call as Equals plus True.
  ''' </summary>
  Public Sub SetWhere_HousePaymentInvoiceNo_TX_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Option-code routing. Exactly one criterion for C, E or empty, SW, EW or ENC, and none for any
  ''' other code.
  ''' </summary>
  Public Sub SetWhere_HousePaymentInvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' An empty or Nothing option stops here with an unflagged exact match.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' Requires a non-Nothing list. The entries go to StaticInValues as they are.
  ''' </summary>
  Public Sub SetWhere_HousePaymentInvoiceNo_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HousePaymentInvoiceNo_TX"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the String type name.
  ''' </summary>
  Public Sub SetWhere_HousePaymentInvoiceNo_TX_IsNull()
    m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HousePaymentInvoiceNo_TX_IsNotNull()
    m_DataQuery.AddCriteria("HousePaymentInvoiceNo_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for HousePymt_Pymt_ID"

  ''' <summary>
  ''' Zero-skipping equality on HousePymt_Pymt_ID. "31" adds Decimal 31, and "0.000" is zero and is
  ''' skipped.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Pymt_ID_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        m_DataQuery.AddCriteria("HousePymt_Pymt_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' NotEqual on the Decimal form, with zero allowed.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Pymt_ID_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymt_Pymt_ID", CType(value, Decimal), GetType(Decimal).Name, DataqueryOps.NotEqual)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Greater-than with the validated text passed unconverted.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Pymt_ID_GreaterThan(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If IsNumeric(value) Then
        m_DataQuery.AddCriteria("HousePymt_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThan)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Typed lower bound; no validation.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Pymt_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymt_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.GreaterThanOrEqualTo)
  End Sub

  Public Sub SetWhere_HousePymt_Pymt_ID_LessThan(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymt_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.LessThan)
  End Sub

  Public Sub SetWhere_HousePymt_Pymt_ID_LessThanOrEqualTo(ByVal value As Decimal)
    m_DataQuery.AddCriteria("HousePymt_Pymt_ID", value, GetType(Decimal).Name, DataqueryOps.LessThanOrEqualTo)
  End Sub


  ''' <summary>
  ''' Use SetWhere_HousePymt_Pymt_ID_In instead
  ''' </summary>
  <Obsolete("Use SetWhere_HousePymt_Pymt_ID_In instead", False)>
  Public Sub SetWhere_HousePymt_Pymt_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    SetWhere_HousePymt_Pymt_ID_In(Of String)(values)
  End Sub

  ''' <summary>
  ''' Builds the IN list by ToString, dropping Nothing and DBNull elements. For example, {4, 6}
  ''' yields "4" and "6".
  ''' </summary>
  Public Sub SetWhere_HousePymt_Pymt_ID_In(Of T)(ByVal values As IEnumerable(Of T))
    If Not values Is Nothing AndAlso values.Any Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "HousePymt_Pymt_ID"
        .op = DataqueryOps.InQuery
        .DataType = GetType(String).Name
        .StaticInValues.Clear()
        For Each value In values
          If Not value Is Nothing AndAlso Not IsDBNull(value) Then
            .StaticInValues.Add(value.ToString())
          End If
        Next
      End With
    End If
  End Sub

  ''' <summary>
  ''' IsNull with String.Empty as the value and the Decimal type name.
  ''' </summary>
  Public Sub SetWhere_HousePymt_Pymt_ID_IsNull()
    m_DataQuery.AddCriteria("HousePymt_Pymt_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_HousePymt_Pymt_ID_IsNotNull()
    m_DataQuery.AddCriteria("HousePymt_Pymt_ID", String.Empty, GetType(Decimal).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Check_TX"

  ''' <summary>
  ''' Text equality on Check_TX. A value such as "00123" is compared as text, so leading zeros
  ''' matter.
  ''' </summary>
  Public Sub SetWhere_Check_TX_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' NotEqual after rejecting Nothing, empty and whitespace-only values.
  ''' </summary>
  Public Sub SetWhere_Check_TX_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains with the True flag on the untrimmed value.
  ''' </summary>
  Public Sub SetWhere_Check_TX_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Check_TX_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_Check_TX_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' Equals plus the trailing True.
  ''' </summary>
  Public Sub SetWhere_Check_TX_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Option-code dispatcher. ("123", "SW") adds one StartsWith criterion, and ("123", "ENC") adds
  ''' flagged Equals.
  ''' </summary>
  Public Sub SetWhere_Check_TX(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' Empty or Nothing options select plain exact matching here.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Check_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' Count is read without a Nothing check. Entries are used as given for the InQuery criterion.
  ''' </summary>
  Public Sub SetWhere_Check_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Check_TX"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the String type name.
  ''' </summary>
  Public Sub SetWhere_Check_TX_IsNull()
    m_DataQuery.AddCriteria("Check_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Check_TX_IsNotNull()
    m_DataQuery.AddCriteria("Check_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Sale_Pay_Name_TX"

  ''' <summary>
  ''' Text equality on Sale_Pay_Name_TX with no flag; the value is not trimmed.
  ''' </summary>
  Public Sub SetWhere_Sale_Pay_Name_TX_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' NotEqual after the whitespace guard.
  ''' </summary>
  Public Sub SetWhere_Sale_Pay_Name_TX_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains with the True flag.
  ''' </summary>
  Public Sub SetWhere_Sale_Pay_Name_TX_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Sale_Pay_Name_TX_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_Sale_Pay_Name_TX_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' The Equals call with True appended.
  ''' </summary>
  Public Sub SetWhere_Sale_Pay_Name_TX_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Routes one value by option code. The first matching test adds its criterion and returns, so
  ''' repeated codes cannot add twice in one call.
  ''' </summary>
  Public Sub SetWhere_Sale_Pay_Name_TX(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' Nothing or empty counts as "E" here, under VB's string = comparison.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Sale_Pay_Name_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' The list must not be Nothing. A non-empty list goes to StaticInValues unchanged.
  ''' </summary>
  Public Sub SetWhere_Sale_Pay_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Sale_Pay_Name_TX"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the String type name.
  ''' </summary>
  Public Sub SetWhere_Sale_Pay_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Sale_Pay_Name_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Sale_Pay_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Sale_Pay_Name_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

#Region "Helpers for Doc_Num_TX"

  ''' <summary>
  ''' Text equality on Doc_Num_TX, the last column in this class, with the same untrimmed, unflagged
  ''' behaviour as the other text Equals helpers.
  ''' </summary>
  Public Sub SetWhere_Doc_Num_TX_Equals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' NotEqual after rejecting blank input.
  ''' </summary>
  Public Sub SetWhere_Doc_Num_TX_NotEquals(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrWhiteSpace(value) Then
      m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps.NotEqual)
    End If
  End Sub

  ''' <summary>
  ''' Contains with the True flag.
  ''' </summary>
  Public Sub SetWhere_Doc_Num_TX_Contains(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Doc_Num_TX_StartsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
    End If
  End Sub

  Public Sub SetWhere_Doc_Num_TX_EndsWith(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
    End If
  End Sub

  ''' <summary>
  ''' Flagged form of Equals.
  ''' </summary>
  Public Sub SetWhere_Doc_Num_TX_EqualsNoCase(ByVal value As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Option-code dispatcher. ("D-1", "EW") adds EndsWith, ("D-1", Nothing) adds plain Equals, and
  ''' ("D-1", "Q") adds nothing.
  ''' </summary>
  Public Sub SetWhere_Doc_Num_TX(ByVal value As String, ByVal QueryOption As String)
    If Not value Is Nothing AndAlso Not System.String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps.Contains, True)
        Return
      End If

      ' Exact matching is the default for an empty or Nothing option.
      If QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps._Equals)
        Return
      End If

      If QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps.startswith, True)
        Return
      End If

      If QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps.endswith, True)
        Return
      End If

      If QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Doc_Num_TX", value, GetType(String).Name, DataqueryOps._Equals, True)
        Return
      End If

    End If
  End Sub

  ''' <summary>
  ''' Count is read directly, so a Nothing list raises; an empty list adds nothing.
  ''' </summary>
  Public Sub SetWhere_Doc_Num_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim qcm As DataQueryCriteria = DataQuery.NewQueryCriteria
      With qcm
        .colname = "Doc_Num_TX"
        .op = DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub

  ''' <summary>
  ''' String.Empty is passed as the value with the String type name.
  ''' </summary>
  Public Sub SetWhere_Doc_Num_TX_IsNull()
    m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Doc_Num_TX_IsNotNull()
    m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, GetType(String).Name, DataqueryOps.IsNotNull)
  End Sub

#End Region

End Class
