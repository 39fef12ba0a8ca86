' Collects filter conditions for a customer reference query by turning caller inputs into criteria
' on the inherited m_DataQuery object. It covers seven columns: Ref_Customer_CD, Name_TX,
' Creat_BY, Mod_BY and Activ_YN are treated as strings, and Creat_DT and Mod_DT as dates. Each
' SetWhere call adds at most one criterion, and the calls do not depend on each other. A caller
' combines filters by calling several of them on the same instance before the query is used. Null,
' blank or unparsable inputs add nothing, so an empty search field leaves that column unfiltered.
Imports GalriVik

''' <summary>
''' Holds no state of its own; m_DataQuery is not declared in this class and comes from
''' BaseQueryHelper.
''' </summary>
Public Class RefCustomerQueryHelper
Inherits BaseQueryHelper


    ''' <summary>
    ''' Does nothing, so m_DataQuery must already be ready by the time any SetWhere method runs.
    ''' </summary>
    Public Sub New()

    End Sub


''' <summary>
''' Calls the three-argument AddCriteria with no data type and no trailing flag, unlike the other
''' string methods.
''' </summary>
Public Sub SetWhere_Ref_Customer_CD_Equals(ByVal value As String)
' Both checks are needed. The null test stops Trim from throwing, and the trimmed test skips
' whitespace-only input such as "   ". The value itself is still passed untrimmed, so " AB " keeps
' its spaces.
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Ref_Customer_CD", value, DataqueryOps._Equals)
End If
End If

End Sub

''' <summary>
''' The pattern methods (Contains, StartsWith, EndsWith) all pass the "String" type and True. Only
''' the operator differs between them.
''' </summary>
Public Sub SetWhere_Ref_Customer_CD_Contains(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains , True)
End If
End If

End Sub

Public Sub SetWhere_Ref_Customer_CD_StartsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.StartsWith, True)
End If
End If

End Sub

Public Sub SetWhere_Ref_Customer_CD_EndsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True)
End If
End If

End Sub

''' <summary>
''' Uses the same _Equals operator as the plain Equals method. The difference is that it also passes
''' "String" and the True flag, which the pattern methods use as well.
''' </summary>
Public Sub SetWhere_Ref_Customer_CD_EqualsNoCase(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals , True)
End If
End If

End Sub

''' <summary>
''' Picks the operator from a short option code instead of from the method name. Null and blank
''' values are skipped in the same way as in the single-operator methods.
''' </summary>
Public Sub SetWhere_Ref_Customer_CD(ByVal value As String, ByVal QueryOption As String)

If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
' The codes are C (contains), E (exact), SW (starts with), EW (ends with) and ENC (the
' EqualsNoCase form). Codes are compared case-sensitively, and any other code, such as "c" or "X",
' adds no criterion.
If QueryOption = "C" Then
m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains , True)
ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
m_DataQuery.AddCriteria("Ref_Customer_CD", value, DataqueryOps._Equals)
ElseIf QueryOption = "SW" Then
m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.StartsWith, True)
ElseIf QueryOption = "EW" Then
m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True)
ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
' An empty option is already taken by the E branch above, so this branch is reached only with
' "ENC".
m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals , True)
End If
End If
End If

End Sub

''' <summary>
''' Takes no input and always adds the criterion. String.Empty goes in the value slot together with
''' the IsNull operator.
''' </summary>
Public Sub SetWhere_Ref_Customer_CD_IsNull() 
m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataqueryOps.IsNull)
End Sub


''' <summary>
''' Name_TX has the same set of methods as Ref_Customer_CD, with the same guards and AddCriteria
''' arguments.
''' </summary>
Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)
End If
End If

End Sub

Public Sub SetWhere_Name_TX_Contains(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains , True)
End If
End If

End Sub

Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
End If
End If

End Sub

Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
End If
End If

End Sub

Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals , True)
End If
End If

End Sub

''' <summary>
''' In VB, comparing a Nothing string with = treats it as empty, so a Nothing QueryOption selects
''' the E branch and adds an exact match.
''' </summary>
Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
If QueryOption = "C" Then
m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains , True)
ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)
ElseIf QueryOption = "SW" Then
m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
ElseIf QueryOption = "EW" Then
m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
' As in the other dispatchers, the String.Empty test here never matches, because the E branch
' catches an empty option first.
m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals , True)
End If
End If
End If

End Sub

''' <summary>
''' Adds the null test with no guard, so calling it twice adds two identical criteria.
''' </summary>
Public Sub SetWhere_Name_TX_IsNull() 
m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
End Sub


''' <summary>
''' IsDate runs before CType, so text that cannot be read as a date adds nothing instead of raising
''' a conversion error. Both IsDate and CType parse using the current culture.
''' </summary>
Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
If IsDate(value) Then
' Passes a DateTime, not the string, with an explicit "DateTime" type, so the comparison is on a
' date value.
m_DataQuery.AddCriteria("Creat_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
End If
End If
End If

End Sub

''' <summary>
''' The two-argument form always turns truncation on.
''' </summary>
Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String) 
SetWhere_Creat_DT_Range(StartValue, EndValue, True)
End Sub

''' <summary>
''' Only StartValue is checked for null and blank. EndValue decides whether a range or a single-date
''' match is built.
''' </summary>
Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean) 
If StartValue IsNot Nothing Then
If Not String.IsNullOrEmpty(StartValue.Trim()) Then
' IsDate returns False for Nothing or unparsable text. For example, a valid start with an empty
' end fails this test and falls through to the single-date branch below.
If IsDate(StartValue) AndAlso IsDate(EndValue) Then
' Builds the criterion by setting fields on the object returned by NewQueryCriteria, rather than
' by calling AddCriteria.
Dim qryCri As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
qryCri.colname = "Creat_DT"
qryCri.value = CType(StartValue, DateTime)
qryCri.Endvalue = CType(EndValue, DateTime)
qryCri.op = DataqueryOps.Between
qryCri.TruncDate = TruncDateField
ElseIf IsDate(StartValue) Then
Dim qryCri As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
qryCri.colname = "Creat_DT"
qryCri.value = CType(StartValue, DateTime)
qryCri.op = DataqueryOps._Equals
qryCri.TruncDate = TruncDateField
qryCri.DataType = "DateTime"
End If
End If
End If

End Sub

''' <summary>
''' Always sets TruncDate to True, so it behaves like the range method's single-date branch with
''' truncation on.
''' </summary>
Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
If IsDate(value) Then
Dim qryCri As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
qryCri.colname = "Creat_DT"
qryCri.value = CType(value, DateTime)
qryCri.op = DataqueryOps._Equals
qryCri.TruncDate = True
qryCri.DataType = "DateTime"
End If
End If
End If

End Sub

''' <summary>
''' Takes a DateTime directly, so there is no null, blank or parse check, and every call adds a
''' criterion.
''' </summary>
Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime) 
m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
End Sub

''' <summary>
''' Matches the string IsNull methods, except that the data type passed is "DateTime".
''' </summary>
Public Sub SetWhere_Creat_DT_IsNull() 
m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
End Sub

''' <summary>
''' Creat_BY uses the same string methods as the other text columns.
''' </summary>
Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
End If
End If

End Sub

Public Sub SetWhere_Creat_BY_Contains(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains , True)
End If
End If

End Sub

Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
End If
End If

End Sub

Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
End If
End If

End Sub

Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals , True)
End If
End If

End Sub

''' <summary>
''' Uses the same option codes as the other dispatchers: C, E or empty, SW, EW and ENC.
''' </summary>
Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
If QueryOption = "C" Then
m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains , True)
ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
ElseIf QueryOption = "SW" Then
m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
ElseIf QueryOption = "EW" Then
m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals , True)
End If
End If
End If

End Sub

''' <summary>
''' Always adds the null test, with no input to check.
''' </summary>
Public Sub SetWhere_Creat_BY_IsNull() 
m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
End Sub


''' <summary>
''' Mod_DT repeats the Creat_DT date handling with the column name changed: guarded by IsDate, then
''' converted with CType.
''' </summary>
Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
If IsDate(value) Then
m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
End If
End If
End If

End Sub

''' <summary>
''' Defaults TruncDateField to True, as the Creat_DT range overload does.
''' </summary>
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String) 
SetWhere_Mod_DT_Range(StartValue, EndValue, True)
End Sub

''' <summary>
''' A missing or invalid end gives a single-date match on the start, and a blank or invalid start
''' adds nothing at all.
''' </summary>
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean) 
If StartValue IsNot Nothing Then
If Not String.IsNullOrEmpty(StartValue.Trim()) Then
If IsDate(StartValue) AndAlso IsDate(EndValue) Then
Dim qryCri As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
qryCri.colname = "Mod_DT"
qryCri.value = CType(StartValue, DateTime)
qryCri.Endvalue = CType(EndValue, DateTime)
qryCri.op = DataqueryOps.Between
qryCri.TruncDate = TruncDateField
ElseIf IsDate(StartValue) Then
Dim qryCri As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
qryCri.colname = "Mod_DT"
qryCri.value = CType(StartValue, DateTime)
qryCri.op = DataqueryOps._Equals
qryCri.TruncDate = TruncDateField
qryCri.DataType = "DateTime"
End If
End If
End If

End Sub

''' <summary>
''' Truncation is fixed on here, whatever setting the range overload would use.
''' </summary>
Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
If IsDate(value) Then
Dim qryCri As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
qryCri.colname = "Mod_DT"
qryCri.value = CType(value, DateTime)
qryCri.op = DataqueryOps._Equals
qryCri.TruncDate = True
qryCri.DataType = "DateTime"
End If
End If
End If

End Sub

''' <summary>
''' Adds the criterion unconditionally from an already typed DateTime.
''' </summary>
Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime) 
m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
End Sub

''' <summary>
''' Passes an empty value with the IsNull operator and the "DateTime" type.
''' </summary>
Public Sub SetWhere_Mod_DT_IsNull() 
m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
End Sub

''' <summary>
''' Mod_BY mirrors Creat_BY; only the column name differs.
''' </summary>
Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
End If
End If

End Sub

Public Sub SetWhere_Mod_BY_Contains(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains , True)
End If
End If

End Sub

Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
End If
End If

End Sub

Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
End If
End If

End Sub

Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals , True)
End If
End If

End Sub

''' <summary>
''' An unrecognised QueryOption adds nothing, even when the value passes both guards.
''' </summary>
Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
If QueryOption = "C" Then
m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains , True)
ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
ElseIf QueryOption = "SW" Then
m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
ElseIf QueryOption = "EW" Then
m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals , True)
End If
End If
End If

End Sub

Public Sub SetWhere_Mod_BY_IsNull() 
m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
End Sub


''' <summary>
''' Activ_YN gets the full string set, including the pattern operators, even though only exact
''' matching is shown being needed elsewhere.
''' </summary>
Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
End If
End If

End Sub

Public Sub SetWhere_Activ_YN_Contains(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains , True)
End If
End If

End Sub

Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
End If
End If

End Sub

Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String) 
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
End If
End If

End Sub

Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals , True)
End If
End If

End Sub

''' <summary>
''' Same dispatch as the other columns: blank values are skipped and codes are matched
''' case-sensitively.
''' </summary>
Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

If value IsNot Nothing Then
If Not String.IsNullOrEmpty(value.Trim()) Then
If QueryOption = "C" Then
m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains , True)
ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
ElseIf QueryOption = "SW" Then
m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
ElseIf QueryOption = "EW" Then
m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals , True)
End If
End If
End If

End Sub

''' <summary>
''' Adds the null test for Activ_YN with no guard, like the other IsNull methods.
''' </summary>
Public Sub SetWhere_Activ_YN_IsNull() 
m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
End Sub


End Class
