' Builds filter criteria for a mix-match criteria query by turning caller-supplied strings into
' typed entries on the m_DataQuery object inherited from BaseQueryHelper. Each SetWhere method
' checks its input and, if the input passes, records one criterion made of a column name, a value,
' a data type name and a DataqueryOps operator. Blank or unparseable input is ignored without
' raising. Calls build up on the shared m_DataQuery, so a caller can set several filters in a row
' before the base class uses them. Numeric columns are checked with IsNumeric, dates with IsDate,
' and text columns only for being non-blank.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports GalriVik
Imports Newtonsoft.Json

''' <summary>
''' Each column has a family of setters: fixed-operator variants, an IsNull variant and, for text
''' columns, one method that picks the operator from a short code.
''' </summary>
Public Class PosMixMatchCriteriaQueryHelper
Inherits BaseQueryHelper

''' <summary>
''' Makes mix_match_group_id the default sort column for every new helper.
''' </summary>
Sub New()
    OrderBy = "mix_match_group_id"
End Sub


#Region "Properties"

''' <summary>
''' Adds an equality filter only when the value is non-blank, numeric and not zero. For example,
''' "12" stores 12 as a Decimal, while "0", "0.0" or "abc" add nothing, so zero can never be matched
''' through this setter.
''' </summary>
Public Sub SetWhere_mix_match_group_id_Equals(ByVal value As String)
If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If IsNumeric(value) Then
                ' CDbl is used only for the zero test; the stored value comes from CDec on the
                ' next line.
                If CDbl(value) <> 0 Then
                    Me.m_DataQuery.AddCriteria("mix_match_group_id", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
    End If
End Sub
''' <summary>
''' Unlike the Equals variant, zero is accepted here, and the original string is passed to
''' AddCriteria under the Decimal type name.
''' </summary>
Public Sub SetWhere_mix_match_group_id_GreaterThan(ByVal value As String)
If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
    Me.m_DataQuery.AddCriteria("mix_match_group_id", value, "Decimal", DataqueryOps.GreaterThan)
End If
End Sub
''' <summary>
''' Takes no input and adds an IsNull criterion, with an empty string in the value slot.
''' </summary>
Public Sub SetWhere_mix_match_group_id_IsNull()
    Me.m_DataQuery.AddCriteria("mix_match_group_id", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub
''' <summary>
''' Follows the same rules as the group id Equals setter: blank, non-numeric or zero input adds
''' nothing.
''' </summary>
Public Sub SetWhere_mix_match_id_Equals(ByVal value As String)
If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    Me.m_DataQuery.AddCriteria("mix_match_id", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
    End If
End Sub
Public Sub SetWhere_mix_match_id_GreaterThan(ByVal value As String)
If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
    Me.m_DataQuery.AddCriteria("mix_match_id", value, "Decimal", DataqueryOps.GreaterThan)
End If
End Sub
Public Sub SetWhere_mix_match_id_IsNull()
    Me.m_DataQuery.AddCriteria("mix_match_id", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub
''' <summary>
''' A zero quantity is skipped as well, so "0" does not limit results to zero-quantity rows.
''' </summary>
Public Sub SetWhere_qty_Equals(ByVal value As String)
If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    Me.m_DataQuery.AddCriteria("qty", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
    End If
End Sub
''' <summary>
''' Accepts zero and negative values, because only IsNumeric is checked.
''' </summary>
Public Sub SetWhere_qty_GreaterThan(ByVal value As String)
If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
    Me.m_DataQuery.AddCriteria("qty", value, "Decimal", DataqueryOps.GreaterThan)
End If
End Sub
Public Sub SetWhere_qty_IsNull()
    Me.m_DataQuery.AddCriteria("qty", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub
''' <summary>
''' Accepts any non-blank text. Trim is used only for the blank test, so " abc " is stored with its
''' spaces.
''' </summary>
Public Sub SetWhere_name_tx_Equals(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
    End If
End Sub
Public Sub SetWhere_name_tx_Contains(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
    End If
End Sub
Public Sub SetWhere_name_tx_StartsWith(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
    End If
End Sub
Public Sub SetWhere_name_tx_EndsWith(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
    End If
End Sub
''' <summary>
''' Differs from SetWhere_name_tx_Equals only by the trailing True passed to AddCriteria, which is
''' the same flag the Contains, StartsWith and EndsWith setters pass.
''' </summary>
Public Sub SetWhere_name_tx_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
    End If
End Sub
''' <summary>
''' Chooses the operator from QueryOption: "C" is contains, "E" or empty is equals without the flag,
''' "SW" is starts-with, "EW" is ends-with, and "ENC" is equals with the flag. VB string equality
''' treats Nothing as String.Empty, so a Nothing option takes the "E" branch. Any other code, such
''' as "X", adds no criterion.
''' </summary>
Public Sub SetWhere_name_tx(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub
Public Sub SetWhere_name_tx_IsNull()
    Me.m_DataQuery.AddCriteria("name_tx", String.Empty, "String", DataqueryOps.IsNull)
End Sub
''' <summary>
''' Same text rules as name_tx: a blank value adds nothing, and other values are stored untrimmed.
''' </summary>
Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_Equals(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._Equals)
    End If
End Sub
Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_Contains(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.Contains, True)
    End If
End Sub
Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_StartsWith(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.StartsWith, True)
    End If
End Sub
Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_EndsWith(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.EndsWith, True)
    End If
End Sub
Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._Equals, True)
    End If
End Sub
''' <summary>
''' Uses the same option codes and the same no-op for unknown codes as SetWhere_name_tx, applied to
''' Ref_Mix_Match_Criteria_CD.
''' </summary>
Public Sub SetWhere_Ref_Mix_Match_Criteria_CD(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub
Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_IsNull()
    Me.m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", String.Empty, "String", DataqueryOps.IsNull)
End Sub
''' <summary>
''' IsDate guards the CDate conversion, so an unparseable string adds nothing instead of throwing.
''' </summary>
Public Sub SetWhere_change_dt_Equals(ByVal value As String)
If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
    Me.m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", DataqueryOps._Equals)
End If
End Sub
''' <summary>
''' Passes True for TruncDateField, so callers that omit the flag get TruncDate set on the
''' criterion.
''' </summary>
Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
    Call SetWhere_change_dt_Range(StartValue, EndValue, True)
End Sub
''' <summary>
''' Gets a DataQueryCriteria from m_DataQuery.NewQueryCriteria and fills its fields directly instead
''' of calling AddCriteria. Nothing happens when StartValue is blank or not a date, even if EndValue
''' is valid, because EndValue is examined only after that check.
''' </summary>
Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    Dim de As DataQueryCriteria
    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
        ' When both ends parse, a Between criterion is built, with value set to the start and
        ' Endvalue set to the end.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            de = Me.m_DataQuery.NewQueryCriteria
            de.colname = "change_dt"
            de.value = CDate(StartValue)
            de.Endvalue = CDate(EndValue)
            de.op = DataqueryOps.Between
            de.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            de = Me.m_DataQuery.NewQueryCriteria
            de.colname = "change_dt"
            de.value = CDate(StartValue)
            de.op = DataqueryOps._Equals
            de.TruncDate = TruncDateField
            de.DataType = "DateTime"
        End If
    End If
End Sub
''' <summary>
''' Works like the single-date fallback of SetWhere_change_dt_Range, but TruncDate is always True.
''' </summary>
Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String)
    Dim de As DataQueryCriteria
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
        de = Me.m_DataQuery.NewQueryCriteria
        de.colname = "change_dt"
        de.value = CDate(value)
        de.op = DataqueryOps._Equals
        de.TruncDate = True
        de.DataType = "DateTime"
    End If
End Sub
''' <summary>
''' Takes a DateTime directly, so there is no parsing or blank check and every call adds a
''' criterion.
''' </summary>
Public Sub SetWhere_change_dt_GreaterThan(ByVal value As DateTime)
    Me.m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.GreaterThan)
End Sub
''' <summary>
''' Adds an IsNull criterion for change_dt, with an empty string as the value under the DateTime
''' type name.
''' </summary>
Public Sub SetWhere_change_dt_IsNull()
    Me.m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
End Sub
''' <summary>
''' Only blank input is rejected; the text is not restricted to particular letters, so any non-blank
''' value is stored as given.
''' </summary>
Public Sub SetWhere_activ_yn_Equals(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals)
    End If
End Sub
Public Sub SetWhere_activ_yn_Contains(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.Contains, True)
    End If
End Sub
Public Sub SetWhere_activ_yn_StartsWith(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.StartsWith, True)
    End If
End Sub
Public Sub SetWhere_activ_yn_EndsWith(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.EndsWith, True)
    End If
End Sub
''' <summary>
''' Like the other NoCase setters, this differs from the plain Equals variant only by the trailing
''' True argument.
''' </summary>
Public Sub SetWhere_activ_yn_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals, True)
    End If
End Sub
''' <summary>
''' Uses the same code dispatch as SetWhere_name_tx: "C", "E" or empty, "SW", "EW", "ENC"; unknown
''' codes add nothing.
''' </summary>
Public Sub SetWhere_activ_yn(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub
''' <summary>
''' Adds an IsNull criterion on activ_yn regardless of any other activ_yn filters already added.
''' </summary>
Public Sub SetWhere_activ_yn_IsNull()
    Me.m_DataQuery.AddCriteria("activ_yn", String.Empty, "String", DataqueryOps.IsNull)
End Sub

#End Region

End Class
