' Builds search filters for the Web_Tags_ID, Ref_Web_Tags_ID, Item_ID, Creat_DT, Creat_BY, Mod_DT,
' Mod_BY and Activ_YN columns by turning caller input, mostly raw strings, into criteria on the
' query object inherited from BaseQueryHelper. Each SetWhere method stands alone and makes at most
' one AddCriteria or NewQueryCriteria call. A method either passes a column name, value, type name
' and operator to AddCriteria, or fills in the fields of the DataQueryCriteria that
' NewQueryCriteria returns. Input that is blank or does not parse is dropped without error, as is
' a zero ID for equality, so a caller can pass every search field straight through and only the
' filled ones narrow the query. Nothing here clears or replaces criteria added by earlier calls.
Imports GalriVik


''' <summary>
''' Holds no fields of its own; every method works on the query exposed by the base class, as
''' m_DataQuery or through the DataQuery property.
''' </summary>
Public Class WebTagsQueryHelper : Inherits BaseQueryHelper
 Public Sub New()
   MyBase.New()

 End Sub

 ''' <summary>
 ''' Adds an equality test only for text that is non-blank, numeric and not zero, so zero means no
 ''' filter rather than a match on ID 0. Example: "42" passes all three checks and is sent as
 ''' Decimal 42, while "0", "0.00", "abc" and "   " add nothing.
 ''' </summary>
 Public Sub SetWhere_Web_Tags_ID_Equals(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
   If (IsNumeric(value)) Then
    If (CDbl(value) <> 0) Then
     m_DataQuery.AddCriteria("Web_Tags_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
   End If
  End If
 End Sub

 ''' <summary>
 ''' Unlike the equality form, zero is accepted, and the original string rather than a converted
 ''' Decimal goes to AddCriteria with the Decimal type name, so "0" requests GreaterThan 0.
 ''' </summary>
 Public Sub SetWhere_Web_Tags_ID_GreaterThan(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
   If (IsNumeric(value)) Then
     m_DataQuery.AddCriteria("Web_Tags_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End If
  End If
 End Sub

 ''' <summary>
 ''' A Nothing list throws on values.Count, and an empty list adds nothing. The criterion is built
 ''' by setting fields on the object NewQueryCriteria returns, with no AddCriteria call, and the
 ''' strings are neither trimmed nor checked for being numeric.
 ''' </summary>
 Public Sub SetWhere_Web_Tags_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
  If (values.Count > 0) Then
   Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
   qc.colname = "Web_Tags_ID"
   qc.op = GalriVik.DataqueryOps.InQuery
   qc.StaticInValues = values
  End If
 End Sub

 ''' <summary>
 ''' IS NULL takes no operand, so String.Empty fills the value slot while the Decimal type name
 ''' matches the column's other criteria.
 ''' </summary>
 Public Sub SetWhere_Web_Tags_ID_IsNull()
  m_DataQuery.AddCriteria("Web_Tags_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
 End Sub

 Public Sub SetWhere_Web_Tags_ID_IsNotNull()
  m_DataQuery.AddCriteria("Web_Tags_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
 End Sub

 ''' <summary>
 ''' Same rules as the Web_Tags_ID equality filter: blank, non-numeric or zero input adds nothing.
 ''' </summary>
 Public Sub SetWhere_Ref_Web_Tags_ID_Equals(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
   If (IsNumeric(value)) Then
    If (CDbl(value) <> 0) Then
     m_DataQuery.AddCriteria("Ref_Web_Tags_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
   End If
  End If
 End Sub

 ''' <summary>
 ''' Accepts zero and negatives alike, and the untouched string is passed on.
 ''' </summary>
 Public Sub SetWhere_Ref_Web_Tags_ID_GreaterThan(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
   If (IsNumeric(value)) Then
     m_DataQuery.AddCriteria("Ref_Web_Tags_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End If
  End If
 End Sub

 ''' <summary>
 ''' List entries go to StaticInValues as given; only an empty list is skipped.
 ''' </summary>
 Public Sub SetWhere_Ref_Web_Tags_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
  If (values.Count > 0) Then
   Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
   qc.colname = "Ref_Web_Tags_ID"
   qc.op = GalriVik.DataqueryOps.InQuery
   qc.StaticInValues = values
  End If
 End Sub

 Public Sub SetWhere_Ref_Web_Tags_ID_IsNull()
  m_DataQuery.AddCriteria("Ref_Web_Tags_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
 End Sub

 Public Sub SetWhere_Ref_Web_Tags_ID_IsNotNull()
  m_DataQuery.AddCriteria("Ref_Web_Tags_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
 End Sub

 ''' <summary>
 ''' Example: "12.5" parses, CDbl gives 12.5, which is not zero, and CDec 12.5 is sent; "-0"
 ''' converts to zero and is skipped.
 ''' </summary>
 Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
   If (IsNumeric(value)) Then
    If (CDbl(value) <> 0) Then
     m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
   End If
  End If
 End Sub

 ''' <summary>
 ''' Negative text such as "-1" passes IsNumeric and is kept as the lower bound.
 ''' </summary>
 Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
   If (IsNumeric(value)) Then
     m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
   End If
  End If
 End Sub

 Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
  If (values.Count > 0) Then
   Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
   qc.colname = "Item_ID"
   qc.op = GalriVik.DataqueryOps.InQuery
   qc.StaticInValues = values
  End If
 End Sub

 Public Sub SetWhere_Item_ID_IsNull()
  m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
 End Sub

 Public Sub SetWhere_Item_ID_IsNotNull()
  m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
 End Sub

 ''' <summary>
 ''' IsDate and CDate read the text using the current culture's date rules, so the same string can
 ''' parse differently on another locale. Text that fails IsDate adds nothing, and no TruncDate flag
 ''' is set here, unlike in the DateTrunc form.
 ''' </summary>
 Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
   If (IsDate(value)) Then
    m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
   End If
  End If
 End Sub

 'the default assumes DateTrunc = true to truncate the DateField part for SQL
 Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
   ' A caller that needs the full time-of-day compared must call the three-argument overload with
   ' False.
   SetWhere_Creat_DT_Range(StartValue, EndValue, True)
 End Sub


 ''' <summary>
 ''' StartValue decides first. A blank or unparseable start adds nothing, even when EndValue is a
 ''' valid date. When both parse, the result is a Between from value to Endvalue. A valid start with
 ''' a blank or bad end falls back to equality on the start alone. Example: a valid start with
 ''' EndValue "" gives an Equals on the start date, with TruncDate as passed.
 ''' </summary>
 Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
   If (Not (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()))) Then
    If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
     ' The bounds are not reordered, so a start later than the end is passed as given.
     Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
     qc.colname = "Creat_DT"
     qc.value = CDate(StartValue)
     qc.Endvalue = CDate(EndValue)
     qc.op = GalriVik.DataqueryOps.Between
     qc.TruncDate = TruncDateField
    Else
   ' The Else branch runs when either date fails, so StartValue has to be tested again; only a
   ' valid start with a bad end reaches this equality.
   If (IsDate(StartValue)) Then
    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
    qc.colname = "Creat_DT"
    qc.value = CDate(StartValue)
    qc.op = GalriVik.DataqueryOps._Equals
    qc.TruncDate = TruncDateField
    qc.DataType = "DateTime"
   End If
  End If
   End If
 End Sub

 ''' <summary>
 ''' Works like the range fallback, except that TruncDate is always True whatever the caller wants.
 ''' </summary>
 Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
 If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
  If (IsDate(value)) Then
   Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
   qc.colname = "Creat_DT"
   qc.value = CDate(value)
   qc.op = GalriVik.DataqueryOps._Equals
   qc.TruncDate = True
   qc.DataType = "DateTime"
  End If
 End If
 End Sub

 ''' <summary>
 ''' A Date parameter can never be Nothing, so no blank or parse check is needed, and even
 ''' Date.MinValue is sent as a bound.
 ''' </summary>
 Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
  m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
 End Sub

 ''' <summary>
 ''' Together with the GreaterThan form, this gives a two-sided bound without setting TruncDate,
 ''' unlike the Range methods.
 ''' </summary>
 Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
  m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
 End Sub


 Public Sub SetWhere_Creat_DT_IsNull()
  m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
 End Sub

 Public Sub SetWhere_Creat_DT_IsNotNull()
   m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
 End Sub

 ''' <summary>
 ''' The trim only decides whether the value is empty; the untrimmed text is what gets matched, so "
 ''' abc " keeps its spaces.
 ''' </summary>
 Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
  End If
 End Sub

 ''' <summary>
 ''' Apart from the operator, the trailing True is what sets these string forms apart from the plain
 ''' Equals call.
 ''' </summary>
 Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
  End If
 End Sub

 Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  End If
 End Sub

 Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
  End If
 End Sub

 ''' <summary>
 ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True passed to AddCriteria.
 ''' </summary>
 Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
  End If
 End Sub

 ''' <summary>
 ''' Option codes: "C" for Contains, "E" or empty for plain equality, "SW" for StartsWith, "EW" for
 ''' EndsWith, and "ENC" for equality with the True flag. Any other code adds nothing. In VB, a
 ''' Nothing option compares equal to String.Empty, so it takes the "E" branch.
 ''' </summary>
 Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    If (QueryOption = "C") Then
       'use Contains
       m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    ElseIf (QueryOption = "SW") Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    ElseIf (QueryOption = "EW") Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End If
 End Sub

 ''' <summary>
 ''' Unlike the single-value forms, the list entries are not filtered for blanks before use.
 ''' </summary>
 Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
  If (values.Count > 0) Then
   Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
   qc.colname = "Creat_BY"
   qc.op = GalriVik.DataqueryOps.InQuery
   qc.StaticInValues = values
  End If
 End Sub


 Public Sub SetWhere_Creat_BY_IsNull()
  m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
 End Sub

 Public Sub SetWhere_Creat_BY_IsNotNull()
  m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
 End Sub

 ''' <summary>
 ''' Same parsing rules as the Creat_DT equality filter; a value that fails IsDate is ignored.
 ''' </summary>
 Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
   If (IsDate(value)) Then
    m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
   End If
  End If
 End Sub

 'the default assumes DateTrunc = true to truncate the DateField part for SQL
 Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
   SetWhere_Mod_DT_Range(StartValue, EndValue, True)
 End Sub


 ''' <summary>
 ''' Makes the same three-way choice as the Creat_DT range. Both dates valid gives Between, a valid
 ''' start with a bad end gives Equals on the start, and a bad start adds nothing.
 ''' </summary>
 Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
   If (Not (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()))) Then
    If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
     Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
     qc.colname = "Mod_DT"
     qc.value = CDate(StartValue)
     qc.Endvalue = CDate(EndValue)
     qc.op = GalriVik.DataqueryOps.Between
     qc.TruncDate = TruncDateField
    Else
   ' StartValue is tested again because this branch also runs when the start itself failed IsDate.
   If (IsDate(StartValue)) Then
    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
    qc.colname = "Mod_DT"
    qc.value = CDate(StartValue)
    qc.op = GalriVik.DataqueryOps._Equals
    qc.TruncDate = TruncDateField
    qc.DataType = "DateTime"
   End If
  End If
   End If
 End Sub

 ''' <summary>
 ''' TruncDate is fixed to True here, so this call ignores any caller preference.
 ''' </summary>
 Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
 If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
  If (IsDate(value)) Then
   Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
   qc.colname = "Mod_DT"
   qc.value = CDate(value)
   qc.op = GalriVik.DataqueryOps._Equals
   qc.TruncDate = True
   qc.DataType = "DateTime"
  End If
 End If
 End Sub

 ''' <summary>
 ''' No parsing is needed, since the caller already supplies a Date.
 ''' </summary>
 Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
  m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
 End Sub

 Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
  m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
 End Sub


 Public Sub SetWhere_Mod_DT_IsNull()
  m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
 End Sub

 Public Sub SetWhere_Mod_DT_IsNotNull()
   m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
 End Sub

 ''' <summary>
 ''' Blank input adds nothing, and non-blank text is matched untrimmed.
 ''' </summary>
 Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
  End If
 End Sub

 Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
  End If
 End Sub

 Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  End If
 End Sub

 Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
  End If
 End Sub

 Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
  End If
 End Sub

 ''' <summary>
 ''' Same dispatch as SetWhere_Creat_BY: an empty or Nothing option becomes plain equality, and an
 ''' unknown code adds nothing.
 ''' </summary>
 Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    If (QueryOption = "C") Then
       'use Contains
       m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    ElseIf (QueryOption = "SW") Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    ElseIf (QueryOption = "EW") Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End If
 End Sub

 ''' <summary>
 ''' A Nothing list throws on Count, while an empty one adds nothing.
 ''' </summary>
 Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
  If (values.Count > 0) Then
   Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
   qc.colname = "Mod_BY"
   qc.op = GalriVik.DataqueryOps.InQuery
   qc.StaticInValues = values
  End If
 End Sub


 Public Sub SetWhere_Mod_BY_IsNull()
  m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
 End Sub

 Public Sub SetWhere_Mod_BY_IsNotNull()
  m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
 End Sub

 ''' <summary>
 ''' The value is not limited to any set of letters, so whatever non-blank text is given becomes the
 ''' compared value.
 ''' </summary>
 Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
  End If
 End Sub

 Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
  End If
 End Sub

 Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  End If
 End Sub

 Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
  End If
 End Sub

 Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
  End If
 End Sub

 ''' <summary>
 ''' Uses the same option codes as the Creat_BY and Mod_BY forms, and the same rule that an empty
 ''' option means plain equality.
 ''' </summary>
 Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
  If (Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()))) Then
    If (QueryOption = "C") Then
       'use Contains
       m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    ElseIf (QueryOption = "SW") Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    ElseIf (QueryOption = "EW") Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End If
 End Sub

 ''' <summary>
 ''' The entries are handed to StaticInValues without checking that each one is a single letter or
 ''' non-blank.
 ''' </summary>
 Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
  If (values.Count > 0) Then
   Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
   qc.colname = "Activ_YN"
   qc.op = GalriVik.DataqueryOps.InQuery
   qc.StaticInValues = values
  End If
 End Sub


 Public Sub SetWhere_Activ_YN_IsNull()
  m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
 End Sub

 ''' <summary>
 ''' As with IsNull, String.Empty only fills the value slot; the operator carries the whole test.
 ''' </summary>
 Public Sub SetWhere_Activ_YN_IsNotNull()
  m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
 End Sub

End Class
