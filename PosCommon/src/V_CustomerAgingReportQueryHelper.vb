' Turns caller-supplied strings into filter criteria for a customer aging report query, adding
' each one to the m_DataQuery inherited from GalriVik.BaseQueryHelper. Cust_ID, FullName and four
' aging-bucket columns (ZeroToThirtyDays, ThirtyToSixtyDays, SixtyToNinetyDays, NinetyPlusDays)
' each get their own group of SetWhere methods. Blank or non-numeric input is silently ignored
' rather than raising an error. Calls accumulate on the shared query, so a caller combines filters
' by calling several methods in turn, and nothing here removes a criterion once added.
Imports GalriVik.Common


Public Class V_CustomerAgingReportQueryHelper
    Inherits GalriVik.BaseQueryHelper



  ''' <summary>
  ''' Adds an equality test only when the text is non-blank, numeric and nonzero. "42" adds Cust_ID
  ''' = 42, converted with CDec, while "0" or "abc" add nothing, so zero acts as "no filter" and ID
  ''' zero cannot be matched this way.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then
      m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Unlike the Equals variant, zero passes the guard, so "0" adds Cust_ID &gt; 0. The value goes
  ''' to AddCriteria as the original string, not as a Decimal.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True Then
      m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' The list must not be Nothing, because Count is read without a check, and an empty list does
  ''' nothing. The criterion comes from the base DataQuery's NewQueryCriteria and gets the column,
  ''' the InQuery operator and the list as its static values.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
      crit1.colname = "Cust_ID"
      crit1.op = GalriVik.DataqueryOps.InQuery
      crit1.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Has no input guard, so every call adds another null test; calling it twice adds two criteria.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_IsNull()
    m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)
  End Sub
  Public Sub SetWhere_Cust_ID_IsNotNull()
    m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
  End Sub
  ''' <summary>
  ''' The text is passed untrimmed, because Trim is used only to reject blank input, so " Smith"
  ''' keeps its leading space.
  ''' </summary>
  Public Sub SetWhere_FullName_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' The trailing True is passed here and in StartsWith, EndsWith and EqualsNoCase, but not in
  ''' plain Equals. That flag is the only difference between Equals and EqualsNoCase.
  ''' </summary>
  Public Sub SetWhere_FullName_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End If
  End Sub
  Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Maps short codes to operators: "C" is contains, "E" or an empty string is equals, "SW" is
  ''' starts with, "EW" is ends with, and "ENC" is equals with the True flag. The comparison is
  ''' case-sensitive, so "c" or any unknown code adds nothing.
  ''' </summary>
  Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' Same pattern as the Cust_ID list: the list must not be Nothing, an empty list is skipped, and
  ''' the criterion is built from NewQueryCriteria with InQuery.
  ''' </summary>
  Public Sub SetWhere_FullName_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
      crit1.colname = "FullName"
      crit1.op = GalriVik.DataqueryOps.InQuery
      crit1.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Like the other null tests, this adds a criterion on every call, with no input to check.
  ''' </summary>
  Public Sub SetWhere_FullName_IsNull()
    m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.Isnull)
  End Sub
  Public Sub SetWhere_FullName_IsNotNull()
    m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.IsNotnull)
  End Sub
  ''' <summary>
  ''' Follows the same rules as the Cust_ID equality test. "0.00" is skipped because CDbl gives 0,
  ''' so a zero bucket cannot be matched; "125.50" adds ZeroToThirtyDays = 125.50.
  ''' </summary>
  Public Sub SetWhere_ZeroToThirtyDays_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then
      m_DataQuery.AddCriteria("ZeroToThirtyDays", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Zero is accepted, so "0" keeps only rows with a positive amount in this bucket; the raw string
  ''' is passed through.
  ''' </summary>
  Public Sub SetWhere_ZeroToThirtyDays_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True Then
      m_DataQuery.AddCriteria("ZeroToThirtyDays", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' Needs a non-null list; its string entries are handed over as they are, with no numeric check.
  ''' </summary>
  Public Sub SetWhere_ZeroToThirtyDays_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
      crit1.colname = "ZeroToThirtyDays"
      crit1.op = GalriVik.DataqueryOps.InQuery
      crit1.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Each call adds another null test on this bucket.
  ''' </summary>
  Public Sub SetWhere_ZeroToThirtyDays_IsNull()
    m_DataQuery.AddCriteria("ZeroToThirtyDays", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)
  End Sub
  Public Sub SetWhere_ZeroToThirtyDays_IsNotNull()
    m_DataQuery.AddCriteria("ZeroToThirtyDays", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
  End Sub
  ''' <summary>
  ''' Zero is skipped, as in the other bucket equality tests; any other numeric text is converted
  ''' with CDec before it is added.
  ''' </summary>
  Public Sub SetWhere_ThirtyToSixtyDays_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then
      m_DataQuery.AddCriteria("ThirtyToSixtyDays", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Accepts "0", giving a "has any positive balance" filter on this bucket.
  ''' </summary>
  Public Sub SetWhere_ThirtyToSixtyDays_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True Then
      m_DataQuery.AddCriteria("ThirtyToSixtyDays", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' Same list pattern: a null list throws on Count, and an empty one adds nothing.
  ''' </summary>
  Public Sub SetWhere_ThirtyToSixtyDays_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
      crit1.colname = "ThirtyToSixtyDays"
      crit1.op = GalriVik.DataqueryOps.InQuery
      crit1.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_ThirtyToSixtyDays_IsNull()
    m_DataQuery.AddCriteria("ThirtyToSixtyDays", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)
  End Sub
  Public Sub SetWhere_ThirtyToSixtyDays_IsNotNull()
    m_DataQuery.AddCriteria("ThirtyToSixtyDays", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
  End Sub
  ''' <summary>
  ''' The nonzero guard means "0" adds no filter here; "300" adds SixtyToNinetyDays = 300.
  ''' </summary>
  Public Sub SetWhere_SixtyToNinetyDays_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then
      m_DataQuery.AddCriteria("SixtyToNinetyDays", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' The numeric string is passed unconverted, and zero is allowed.
  ''' </summary>
  Public Sub SetWhere_SixtyToNinetyDays_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True Then
      m_DataQuery.AddCriteria("SixtyToNinetyDays", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' The entries are not checked as numbers before they become static IN values.
  ''' </summary>
  Public Sub SetWhere_SixtyToNinetyDays_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
      crit1.colname = "SixtyToNinetyDays"
      crit1.op = GalriVik.DataqueryOps.InQuery
      crit1.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_SixtyToNinetyDays_IsNull()
    m_DataQuery.AddCriteria("SixtyToNinetyDays", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)
  End Sub
  Public Sub SetWhere_SixtyToNinetyDays_IsNotNull()
    m_DataQuery.AddCriteria("SixtyToNinetyDays", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
  End Sub
  ''' <summary>
  ''' As with the other buckets, a zero amount adds no criterion; nonzero numeric text becomes a
  ''' Decimal equality test.
  ''' </summary>
  Public Sub SetWhere_NinetyPlusDays_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) = True AndAlso CDbl(value) <> 0 Then
      m_DataQuery.AddCriteria("NinetyPlusDays", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' "0" here selects customers with any amount over ninety days, since the guard lets zero
  ''' through.
  ''' </summary>
  Public Sub SetWhere_NinetyPlusDays_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True Then
      m_DataQuery.AddCriteria("NinetyPlusDays", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' Needs a non-null list; an empty list is ignored.
  ''' </summary>
  Public Sub SetWhere_NinetyPlusDays_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
      crit1.colname = "NinetyPlusDays"
      crit1.op = GalriVik.DataqueryOps.InQuery
      crit1.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Has no guard, so repeated calls add duplicate null tests on NinetyPlusDays.
  ''' </summary>
  Public Sub SetWhere_NinetyPlusDays_IsNull()
    m_DataQuery.AddCriteria("NinetyPlusDays", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)
  End Sub
  ''' <summary>
  ''' Has no guard either; each call adds a further not-null test on this column.
  ''' </summary>
  Public Sub SetWhere_NinetyPlusDays_IsNotNull()
    m_DataQuery.AddCriteria("NinetyPlusDays", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
  End Sub
End Class
