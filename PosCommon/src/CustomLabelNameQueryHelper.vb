' Builds search filters for label-name records by adding column criteria to the m_DataQuery object
' inherited from BaseQueryHelper, one column and operator per call. Each column gets a set of
' setters: exact, pattern and case-flagged matches for text, numeric checks for IDs, date checks
' and ranges for timestamps, and an IsNull check for every column. Callers make as many setter
' calls as they need on one helper, and each accepted call adds one more criterion to the same
' shared query. Blank, whitespace-only or unparsable input adds nothing, so optional search fields
' can be passed straight through without checks.
Imports GalriVik

Public Class CustomLabelNameQueryHelper
   Inherits BaseQueryHelper

  ''' <summary>
  ''' Adds an exact match on Label_Name_ID only when the text is a nonzero number, so an empty or
  ''' zero ID from a form means "no filter" rather than "ID equals zero".
  ''' </summary>
  Public Sub SetWhere_Label_Name_ID_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	' Worked cases: "007" passes IsNumeric, CDbl gives 7, and criterion value 7 is added; "0.0"
  	' gives CDbl 0 and exits; "abc" fails IsNumeric and exits.
  	If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
  	' The text is converted with CDec so the criterion carries a Decimal that matches the declared
  	' "Decimal" data type.
  	m_DataQuery.AddCriteria("Label_Name_ID", CDec(value), dataType:="Decimal", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  ''' <summary>
  ''' Unlike the Equals setter, zero is accepted here, so "0" adds the criterion Label_Name_ID
  ''' greater than 0.
  ''' </summary>
  Public Sub SetWhere_Label_Name_ID_GreaterThan(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	If Not IsNumeric(value) Then Return
  	' The value is passed as the original text, not converted, with only the "Decimal" data type
  	' naming how it is meant to be read.
  	m_DataQuery.AddCriteria("Label_Name_ID", value, dataType:="Decimal", op:=DataqueryOps.GreaterThan)
  	Return
  End Sub
  
  ''' <summary>
  ''' Takes no input and so always adds its criterion; String.Empty only fills the value slot
  ''' because IsNull needs no comparison value.
  ''' </summary>
  Public Sub SetWhere_Label_Name_ID_IsNull()
  	m_DataQuery.AddCriteria("Label_Name_ID", String.Empty, dataType:="Decimal", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  ''' <summary>
  ''' The trimmed copy is used only for the blank check; a value such as " AB " is passed on with
  ''' its spaces kept.
  ''' </summary>
  Public Sub SetWhere_Ref_Label_Name_CD_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	' Plain equality is the only text operator here added without ForceCase.
  	m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  Public Sub SetWhere_Ref_Label_Name_CD_Contains(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	' Contains, StartsWith, EndsWith and EqualsNoCase all pass ForceCase:=True; what the flag
  	' changes is decided inside AddCriteria.
  	m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Same guard and flag as the Contains setter, differing only in the operator given to
  ''' AddCriteria.
  ''' </summary>
  Public Sub SetWhere_Ref_Label_Name_CD_StartsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Ref_Label_Name_CD_EndsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Differs from SetWhere_Ref_Label_Name_CD_Equals only by the ForceCase flag; both use the
  ''' _Equals operator.
  ''' </summary>
  Public Sub SetWhere_Ref_Label_Name_CD_EqualsNoCase(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Chooses the operator from a short code, matching the separate setters: "C" Contains, "E"
  ''' Equals, "SW" StartsWith, "EW" EndsWith, "ENC" EqualsNoCase. Any other code falls through every
  ''' branch and adds nothing.
  ''' </summary>
  Public Sub SetWhere_Ref_Label_Name_CD(ByVal value As String, ByVal QueryOption As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
    ' The branches are tested in order and only the first match runs; codes are compared
    ' case-sensitively, so "c" matches nothing.
    If QueryOption = "C" Then ' Contains
  		m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals
  		' An empty QueryOption, or Nothing, which VB string comparison treats as equal to
  		' String.Empty, lands here first and gives a plain Equals.
  		m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then ' Start With
  		m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
    ElseIf QueryOption = "EW" Then ' Ends With
  		m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
  		' Only "ENC" reaches this branch, because an empty code was already taken by the Equals
  		' branch above.
  		m_DataQuery.AddCriteria("Ref_Label_Name_CD", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	End If
  	Return
  End Sub
  
  ''' <summary>
  ''' Always adds a null check on Ref_Label_Name_CD; it can be combined with other setters on the
  ''' same query.
  ''' </summary>
  Public Sub SetWhere_Ref_Label_Name_CD_IsNull()
  	m_DataQuery.AddCriteria("Ref_Label_Name_CD", String.Empty, dataType:="String", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  
  ''' <summary>
  ''' Same pattern as the Ref_Label_Name_CD setters, applied to the Value_TX column.
  ''' </summary>
  Public Sub SetWhere_Value_TX_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  ''' <summary>
  ''' ForceCase is set here as for every pattern match on text columns.
  ''' </summary>
  Public Sub SetWhere_Value_TX_Contains(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' A whitespace-only value is rejected by the trim check before reaching AddCriteria.
  ''' </summary>
  Public Sub SetWhere_Value_TX_StartsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Value_TX_EndsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Equality with ForceCase set, the counterpart of the unflagged Equals setter above.
  ''' </summary>
  Public Sub SetWhere_Value_TX_EqualsNoCase(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Uses the same option codes and branch order as SetWhere_Ref_Label_Name_CD: empty or Nothing
  ''' gives Equals, and unknown codes add no criterion.
  ''' </summary>
  Public Sub SetWhere_Value_TX(ByVal value As String, ByVal QueryOption As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
    If QueryOption = "C" Then ' Contains
  		m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals
  		m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then ' Start With
  		m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
    ElseIf QueryOption = "EW" Then ' Ends With
  		m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
  		m_DataQuery.AddCriteria("Value_TX", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	End If
  	Return
  End Sub
  
  ''' <summary>
  ''' Adds the null check unconditionally; there is no input to validate.
  ''' </summary>
  Public Sub SetWhere_Value_TX_IsNull()
  	m_DataQuery.AddCriteria("Value_TX", String.Empty, dataType:="String", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  ''' <summary>
  ''' Store_ID follows the Label_Name_ID rules: non-numeric or zero input is ignored, anything else
  ''' becomes a Decimal equality.
  ''' </summary>
  Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	' A zero store ID, for example "0", is treated as an unset field and adds nothing.
  	If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
  	m_DataQuery.AddCriteria("Store_ID", CDec(value), dataType:="Decimal", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  ''' <summary>
  ''' Accepts zero and negatives, so "-1" adds Store_ID greater than -1.
  ''' </summary>
  Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	If Not IsNumeric(value) Then Return
  	' The raw string is forwarded; only the data type marks it as Decimal.
  	m_DataQuery.AddCriteria("Store_ID", value, dataType:="Decimal", op:=DataqueryOps.GreaterThan)
  	Return
  End Sub
  
  ''' <summary>
  ''' Adds the Store_ID null check with no input.
  ''' </summary>
  Public Sub SetWhere_Store_ID_IsNull()
  	m_DataQuery.AddCriteria("Store_ID", String.Empty, dataType:="Decimal", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  
  ''' <summary>
  ''' Date text is checked with IsDate before CDate, so an unparsable string returns quietly instead
  ''' of throwing.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	If Not IsDate(value) Then Return

  	' The time part of the parsed date is kept and TruncDate is not set, so this is a full
  	' date-time equality, unlike SetWhere_Creat_DT_DateTrunc.
  	m_DataQuery.AddCriteria("Creat_DT", CDate(value), dataType:="DateTime", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  ''' <summary>
  ''' Defaults to truncating the date field, so a range given as whole days compares against the
  ''' date part of Creat_DT.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
  	SetWhere_Creat_DT_Range(StartValue, EndValue, True)
  End Sub
  
  ''' <summary>
  ''' A blank start value adds nothing, even when a valid end value is given.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
  	' Only StartValue is checked for Nothing; EndValue can be Nothing, which IsDate reports as not
  	' a date.
  	If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
  		Return
  	End If
  	' With both ends valid, a Between criterion is filled in on the object returned by
  	' NewQueryCriteria, with value and Endvalue taken from the two parsed dates.
  	If IsDate(StartValue) AndAlso IsDate(EndValue) Then
  		With m_DataQuery.NewQueryCriteria()
   			.colname = "Creat_DT"
   			.value = CDate(StartValue)
   			.Endvalue = CDate(EndValue)
   			.op = DataqueryOps.Between
   			.TruncDate = TruncDateField
  		End With
  	ElseIf IsDate(StartValue) Then
  		' A valid start with a blank or unparsable end falls back to equality on the start date
  		' alone, still honouring TruncDateField.
  		With m_DataQuery.NewQueryCriteria()
   			.colname = "Creat_DT"
   			.value = CDate(StartValue)
   			.op = DataqueryOps._Equals
   			.TruncDate = TruncDateField
   			.DataType = "DateTime"
  		End With
  	End If
  	' If StartValue is not blank but is not a date either, neither branch runs and no criterion is
  	' created.
  	Return
  End Sub
  
  ''' <summary>
  ''' Matches Creat_DT to a single date with truncation always on, the same as the one-ended
  ''' fallback of the range setter with TruncDateField True.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	If Not IsDate(value) Then Return
  	' Built through NewQueryCriteria rather than AddCriteria so the TruncDate flag can be set on
  	' the criterion.
  	With m_DataQuery.NewQueryCriteria()
  		.colname = "Creat_DT"
  		.value = CDate(value)
  		.op = DataqueryOps._Equals
  		.TruncDate = True
  		.DataType = "DateTime"
  	End With
  	Return
  End Sub
  
  ''' <summary>
  ''' Takes a Date, not text, so there is no parsing or blank check and the call always adds the
  ''' criterion.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
  	m_DataQuery.AddCriteria("Creat_DT", value, dataType:="DateTime", op:=DataqueryOps.GreaterThan)
  	Return
  End Sub
  
  ''' <summary>
  ''' Same as the GreaterThan setter but with LessThan; calling both on one query gives an open
  ''' interval without the truncation used by the range setter.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
  	m_DataQuery.AddCriteria("Creat_DT", value, dataType:="DateTime", op:=DataqueryOps.LessThan)
  	Return
  End Sub
  
  ''' <summary>
  ''' The null check is declared with the "DateTime" data type to match the column.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNull()
  	m_DataQuery.AddCriteria("Creat_DT", String.Empty, dataType:="DateTime", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  
  
  ''' <summary>
  ''' Creat_BY uses the same text-column pattern: plain Equals without ForceCase, the other matches
  ''' with it.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  ''' <summary>
  ''' Blank or whitespace-only input adds nothing.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Equality with ForceCase set, differing from the plain Equals setter only in that flag.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Option codes and order are the same as the other dispatching setters: "C", "E" or empty, "SW",
  ''' "EW", "ENC"; anything else adds nothing.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
    If QueryOption = "C" Then ' Contains
  		m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals
  		m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then ' Start With
  		m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
    ElseIf QueryOption = "EW" Then ' Ends With
  		m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
  		m_DataQuery.AddCriteria("Creat_BY", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	End If
  	Return
  End Sub
  
  ''' <summary>
  ''' Always adds the Creat_BY null check.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IsNull()
  	m_DataQuery.AddCriteria("Creat_BY", String.Empty, dataType:="String", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  
  ''' <summary>
  ''' Parses with CDate only after IsDate succeeds and keeps the time part, like the Creat_DT
  ''' equality setter.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	If Not IsDate(value) Then Return

  	m_DataQuery.AddCriteria("Mod_DT", CDate(value), dataType:="DateTime", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  ''' <summary>
  ''' Truncation defaults to True, as in the Creat_DT range overload.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
  	SetWhere_Mod_DT_Range(StartValue, EndValue, True)
  End Sub
  
  ''' <summary>
  ''' Same behaviour as the Creat_DT range: Between when both ends parse, start-date equality when
  ''' only the start parses, nothing otherwise.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
  	If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
  		Return
  	End If
  	' Both strings must pass IsDate for the Between branch; one bad end value silently turns the
  	' range into a single-date match.
  	If IsDate(StartValue) AndAlso IsDate(EndValue) Then
  		With m_DataQuery.NewQueryCriteria()
   			.colname = "Mod_DT"
   			.value = CDate(StartValue)
   			.Endvalue = CDate(EndValue)
   			.op = DataqueryOps.Between
   			.TruncDate = TruncDateField
  		End With
  	ElseIf IsDate(StartValue) Then
  		' One-ended fallback, which also sets DataType to "DateTime" on the criterion.
  		With m_DataQuery.NewQueryCriteria()
   			.colname = "Mod_DT"
   			.value = CDate(StartValue)
   			.op = DataqueryOps._Equals
   			.TruncDate = TruncDateField
   			.DataType = "DateTime"
  		End With
  	End If
  	Return
  End Sub
  
  ''' <summary>
  ''' Always truncates, so any time of day in the input has no effect when the truncation drops it
  ''' from the comparison.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	If Not IsDate(value) Then Return
  	With m_DataQuery.NewQueryCriteria()
  		.colname = "Mod_DT"
  		.value = CDate(value)
  		.op = DataqueryOps._Equals
  		.TruncDate = True
  		.DataType = "DateTime"
  	End With
  	Return
  End Sub
  
  ''' <summary>
  ''' No validation because the parameter is already a Date.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
  	m_DataQuery.AddCriteria("Mod_DT", value, dataType:="DateTime", op:=DataqueryOps.GreaterThan)
  	Return
  End Sub
  
  ''' <summary>
  ''' Adds Mod_DT less than the given Date; combined with GreaterThan it bounds Mod_DT from both
  ''' sides.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
  	m_DataQuery.AddCriteria("Mod_DT", value, dataType:="DateTime", op:=DataqueryOps.LessThan)
  	Return
  End Sub
  
  ''' <summary>
  ''' Always adds the Mod_DT null check.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_IsNull()
  	m_DataQuery.AddCriteria("Mod_DT", String.Empty, dataType:="DateTime", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  
  
  ''' <summary>
  ''' Mod_BY follows the same text-column pattern as Creat_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Dispatches by option code exactly as the other text columns do; an empty or Nothing code gives
  ''' plain Equals.
  ''' </summary>
  Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
    If QueryOption = "C" Then ' Contains
  		m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals
  		m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then ' Start With
  		m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
    ElseIf QueryOption = "EW" Then ' Ends With
  		m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
  		m_DataQuery.AddCriteria("Mod_BY", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	End If
  	Return
  End Sub
  
  ''' <summary>
  ''' Always adds the Mod_BY null check.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IsNull()
  	m_DataQuery.AddCriteria("Mod_BY", String.Empty, dataType:="String", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  
  ''' <summary>
  ''' Activ_YN is handled as free text: no check limits the value to particular letters before it is
  ''' added.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Same option-code dispatch; an unrecognised code such as "X" adds no criterion.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
    If QueryOption = "C" Then ' Contains
  		m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals
  		m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then ' Start With
  		m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
    ElseIf QueryOption = "EW" Then ' Ends With
  		m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
  		m_DataQuery.AddCriteria("Activ_YN", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	End If
  	Return
  End Sub
  
  ''' <summary>
  ''' Always adds the Activ_YN null check.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IsNull()
  	m_DataQuery.AddCriteria("Activ_YN", String.Empty, dataType:="String", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  
  ''' <summary>
  ''' Table_Name_TX uses the same text-column pattern of guard, operator and ForceCase flag.
  ''' </summary>
  Public Sub SetWhere_Table_Name_TX_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  Public Sub SetWhere_Table_Name_TX_Contains(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Table_Name_TX_StartsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Table_Name_TX_EndsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Table_Name_TX_EqualsNoCase(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Empty or Nothing code gives Equals; only "ENC" reaches the final branch.
  ''' </summary>
  Public Sub SetWhere_Table_Name_TX(ByVal value As String, ByVal QueryOption As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
    If QueryOption = "C" Then ' Contains
  		m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals
  		m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then ' Start With
  		m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
    ElseIf QueryOption = "EW" Then ' Ends With
  		m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
  		m_DataQuery.AddCriteria("Table_Name_TX", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	End If
  	Return
  End Sub
  
  ''' <summary>
  ''' Always adds the Table_Name_TX null check.
  ''' </summary>
  Public Sub SetWhere_Table_Name_TX_IsNull()
  	m_DataQuery.AddCriteria("Table_Name_TX", String.Empty, dataType:="String", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
  
  ''' <summary>
  ''' Visible_YN, like Activ_YN, accepts any non-blank text.
  ''' </summary>
  Public Sub SetWhere_Visible_YN_Equals(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps._Equals)
  	Return
  End Sub
  
  Public Sub SetWhere_Visible_YN_Contains(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Visible_YN_StartsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Visible_YN_EndsWith(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
  	Return
  End Sub
  
  Public Sub SetWhere_Visible_YN_EqualsNoCase(ByVal value As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
  	m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	Return
  End Sub
  
  ''' <summary>
  ''' Last dispatching setter, with the same codes, branch order and fall-through as the others.
  ''' </summary>
  Public Sub SetWhere_Visible_YN(ByVal value As String, ByVal QueryOption As String)
  	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
  		Return
  	End If
    If QueryOption = "C" Then ' Contains
  		m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals
  		m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then ' Start With
  		m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
    ElseIf QueryOption = "EW" Then ' Ends With
  		m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
  		m_DataQuery.AddCriteria("Visible_YN", value, dataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
  	End If
  	Return
  End Sub
  
  ''' <summary>
  ''' Always adds the Visible_YN null check.
  ''' </summary>
  Public Sub SetWhere_Visible_YN_IsNull()
  	m_DataQuery.AddCriteria("Visible_YN", String.Empty, dataType:="String", op:=DataqueryOps.IsNull)
  	Return
  End Sub
  
End Class
