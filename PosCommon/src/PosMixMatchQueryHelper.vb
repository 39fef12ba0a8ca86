' Builds filter criteria for mix-and-match records by turning loosely typed string inputs into
' calls on the inherited m_DataQuery object. Each SetWhere method checks its input and, only when
' it passes, adds one criterion with a column name, a value, a data type name and an operator.
' Blank or invalid input is silently ignored, so callers can pass raw form fields straight
' through. Criteria build up across calls on one instance, and nothing here removes or replaces
' them, so calling the same setter twice adds two criteria. The constructor sets the default sort
' column in the inherited OrderBy.
Imports GalriVik

Public Class PosMixMatchQueryHelper
  Inherits BaseQueryHelper

#Region "Methods for query mix_match_id"
  Public Sub New()
    MyBase.new()
    ' Set after MyBase.new, so this value takes precedence over any default the base constructor
    ' assigns.
    OrderBy = "mix_match_id"
  End Sub
  ''' <summary>
  ''' Zero means no filter here: "0", blank, Nothing and non-numeric text such as "abc" add nothing,
  ''' while "12" adds mix_match_id = 12 converted with CDec.
  ''' </summary>
  Public Sub SetWhere_mix_match_id_Equals(value As String)
    ' AndAlso short-circuits, so value.Trim and CDbl are reached only after the Nothing and
    ' IsNumeric checks have passed.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
      m_DataQuery.AddCriteria("mix_match_id",
        CDec(value), "Decimal", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' There is no zero test here, so "0" does add mix_match_id &gt; 0, and the original string is
  ''' passed rather than a CDec-converted value.
  ''' </summary>
  Public Sub SetWhere_mix_match_id_GreaterThan(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("mix_match_id",
          value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' Adds the criterion with no input check; String.Empty only fills the value slot, because an
  ''' IsNull test has no comparison value.
  ''' </summary>
  Public Sub SetWhere_mix_match_id_IsNull()
    m_DataQuery.AddCriteria("mix_match_id", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
#End Region

#Region "Methods for query name_tx"
  Public Sub SetWhere_name_tx_Equals(value As String)
    ' Whitespace-only input is rejected, but the untrimmed value is what gets stored, so leading
    ' or trailing spaces take part in the match.
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  Public Sub SetWhere_name_tx_Contains(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      ' Every pattern and NoCase variant passes the trailing True, and only the plain Equals
      ' variants omit it; that flag is the only difference between SetWhere_name_tx_Equals and
      ' SetWhere_name_tx_EqualsNoCase.
      m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_name_tx_StartsWith(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_name_tx_EndsWith(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub
  Public Sub SetWhere_name_tx_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Chooses the operator from a short option code; an unrecognised code such as "X" adds nothing.
  ''' VB string equality treats Nothing as equal to String.Empty, so a Nothing option takes the E
  ''' branch.
  ''' </summary>
  Public Sub SetWhere_name_tx(value As String, QueryOption As String)
    'overload with query option = C, E, SW, EW or ENC character type 
    '(starts with, equals, ends with, contains)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' Each call adds one more IsNull criterion, whatever criteria are already present.
  ''' </summary>
  Public Sub SetWhere_name_tx_IsNull()
    m_DataQuery.AddCriteria("name_tx", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
#End Region

#Region "Methods for query Coupon_TX"
  ''' <summary>
  ''' Same checks and operator mapping as the name_tx filters, applied to the Coupon_TX column.
  ''' </summary>
  Public Sub SetWhere_Coupon_TX_Equals(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  Public Sub SetWhere_Coupon_TX_Contains(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_Coupon_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_Coupon_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub
  Public Sub SetWhere_Coupon_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Same option mapping as SetWhere_name_tx, including an empty or Nothing option resolving to the
  ''' E branch.
  ''' </summary>
  Public Sub SetWhere_Coupon_TX(value As String, QueryOption As String)
    'overload with query option = C, E, SW, EW or ENC character type 
    '(starts with, equals, ends with, contains)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  Public Sub SetWhere_Coupon_TX_IsNull()
    m_DataQuery.AddCriteria("Coupon_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
#End Region

#Region "Methods for query Ref_Discount_ID"
  ''' <summary>
  ''' Same rules as the mix_match_id Equals filter: "0" is ignored, and "7" becomes Ref_Discount_ID
  ''' = 7 as a Decimal.
  ''' </summary>
  Public Sub SetWhere_Ref_Discount_ID_Equals(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
      m_DataQuery.AddCriteria("Ref_Discount_ID",
        CDec(value), "Decimal", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Like the mix_match_id GreaterThan filter, this has no zero check and keeps the value as the
  ''' original string.
  ''' </summary>
  Public Sub SetWhere_Ref_Discount_ID_GreaterThan(value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("Ref_Discount_ID",
          value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  Public Sub SetWhere_Ref_Discount_ID_IsNull()
    m_DataQuery.AddCriteria("Ref_Discount_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
#End Region

#Region "Methods for query Discount_All_Items_YN"
  ''' <summary>
  ''' Nothing limits the value to Y or N, so text such as "yes" is passed through unchanged as an
  ''' equality criterion.
  ''' </summary>
  Public Sub SetWhere_Discount_All_Items_YN_Equals(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  Public Sub SetWhere_Discount_All_Items_YN_Contains(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_Discount_All_Items_YN_StartsWith(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_Discount_All_Items_YN_EndsWith(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub
  Public Sub SetWhere_Discount_All_Items_YN_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Same option mapping as the other string columns; an unknown code adds nothing.
  ''' </summary>
  Public Sub SetWhere_Discount_All_Items_YN(value As String, QueryOption As String)
    'overload with query option = C, E, SW, EW or ENC character type 
    '(starts with, equals, ends with, contains)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  Public Sub SetWhere_Discount_All_Items_YN_IsNull()
    m_DataQuery.AddCriteria("Discount_All_Items_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
#End Region

#Region "Methods for query activ_yn"
  ''' <summary>
  ''' Same string checks as the other flag and text columns; whitespace-only input is skipped.
  ''' </summary>
  Public Sub SetWhere_activ_yn_Equals(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  Public Sub SetWhere_activ_yn_Contains(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub
  Public Sub SetWhere_activ_yn_StartsWith(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub
  Public Sub SetWhere_activ_yn_EndsWith(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub
  Public Sub SetWhere_activ_yn_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub
  ''' <summary>
  ''' Same option mapping as SetWhere_name_tx, applied to activ_yn.
  ''' </summary>
  Public Sub SetWhere_activ_yn(value As String, QueryOption As String)
    'overload with query option = C, E, SW, EW or ENC character type 
    '(starts with, equals, ends with, contains)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  Public Sub SetWhere_activ_yn_IsNull()
    m_DataQuery.AddCriteria("activ_yn", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
#End Region

#Region "Methods for query change_dt"
  ''' <summary>
  ''' IsDate gates CDate, so text that CDate could not convert is skipped instead of throwing.
  ''' Unlike the DateTrunc variant, no TruncDate flag is set here.
  ''' </summary>
  Public Sub SetWhere_change_dt_Equals(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty AndAlso IsDate(value) Then
      m_DataQuery.AddCriteria("change_dt",
        CDate(value), "DateTime", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' The two-argument form sets TruncDateField to True and passes it on.
  ''' </summary>
  Public Sub SetWhere_change_dt_Range(StartValue As String, EndValue As String)
    SetWhere_change_dt_Range(StartValue, EndValue, True)
  End Sub
  ''' <summary>
  ''' A blank or Nothing start value means no filter at all, even when EndValue holds a valid date.
  ''' </summary>
  Public Sub SetWhere_change_dt_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    If StartValue IsNot Nothing AndAlso Not StartValue.Trim = String.Empty Then
      ' Both ends must parse as dates; a Nothing or unparsable EndValue falls through to the
      ' single-date branch.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        ' The criterion is built through NewQueryCriteria and filled in field by field, because
        ' the AddCriteria calls in this class pass neither an end value nor a TruncDate flag.
        Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        criteria.colname = "change_dt"
        criteria.value = CDate(StartValue)
        criteria.Endvalue = CDate(EndValue)
        criteria.op = DataqueryOps.Between
        criteria.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        criteria.colname = "change_dt"
        criteria.value = CDate(StartValue)
        criteria.op = DataqueryOps._Equals
        criteria.TruncDate = TruncDateField
        criteria.DataType = "DateTime"
      End If
    End If
  End Sub
  ''' <summary>
  ''' Works like the single-date case of SetWhere_change_dt_Range with TruncDateField set to True.
  ''' </summary>
  Public Sub SetWhere_change_dt_DateTrunc(value As String)
    If value IsNot Nothing AndAlso Not value.Trim = String.Empty AndAlso IsDate(value) Then
      Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
      criteria.colname = "change_dt"
      criteria.value = CDate(value)
      criteria.op = DataqueryOps._Equals
      criteria.TruncDate = True
      criteria.DataType = "DateTime"
    End If
  End Sub
  ''' <summary>
  ''' The parameter is already a Date, so nothing is parsed or checked; any value, including the
  ''' default Date, is added as a criterion.
  ''' </summary>
  Public Sub SetWhere_change_dt_GreaterThan(value As Date)
    m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub
  ''' <summary>
  ''' Added with no input check, like the other IsNull setters; each call adds one more criterion.
  ''' </summary>
  Public Sub SetWhere_change_dt_IsNull()
    m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub
#End Region

End Class
