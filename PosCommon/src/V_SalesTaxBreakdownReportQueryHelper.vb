' Builds filter criteria for a sales tax breakdown report on the query object m_DataQuery, which
' is inherited from BaseQueryHelper, for the columns Tax_Nr, Tax_Name_TX, Store_ID and Sale_DT.
' Most methods take raw text, check it first, and return without adding anything when it is blank
' or cannot be parsed. This lets callers pass form input unchecked. Each call that passes its
' checks adds one more criterion to m_DataQuery, so callers build up a filter by making several
' calls.
Option Explicit On
Option Infer Off
Option Strict On

Imports GalriVik

Public Class V_SalesTaxBreakdownReportQueryHelper
   Inherits BaseQueryHelper

#Region "Where Functions"

   ''' <summary>
   ''' Zero counts as "no filter": "0" or "0.00" gives CDbl 0 and exits, while "12" adds Tax_Nr = 12
   ''' as a Decimal.
   ''' </summary>
   Public Sub SetWhere_Tax_Nr_Equals(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      If Not IsNumeric(value) Then Exit Sub
      If CDbl(value) = 0 Then Exit Sub
      m_DataQuery.AddCriteria("Tax_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Unlike the Equals method, this one lets zero through, so "0" filters on Tax_Nr &gt; 0; the
   ''' unconverted string is passed with the type "Decimal".
   ''' </summary>
   Public Sub SetWhere_Tax_Nr_GreaterThan(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      If Not IsNumeric(value) Then Exit Sub
      m_DataQuery.AddCriteria("Tax_Nr", value, "Decimal", DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' An empty list adds nothing, and a list that is Nothing throws at Count. The criteria object
   ''' comes from DataQuery.NewQueryCriteria and receives the column, the InQuery operator and the
   ''' caller's list.
   ''' </summary>
   Public Sub SetWhere_Tax_Nr_IN_List(values As List(Of String))
      If values.Count <= 0 Then Exit Sub

      Dim QueryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
      QueryCrit.colname = "Tax_Nr"
      QueryCrit.op = DataqueryOps.InQuery
      QueryCrit.StaticInValues = values
   End Sub

   ''' <summary>
   ''' The IsNull and IsNotNull operators take no operand, so String.Empty fills the value argument.
   ''' </summary>
   Public Sub SetWhere_Tax_Nr_IsNull()
      m_DataQuery.AddCriteria("Tax_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
   End Sub

   Public Sub SetWhere_Tax_Nr_IsNotNull()
      m_DataQuery.AddCriteria("Tax_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
   End Sub

   ''' <summary>
   ''' Whitespace-only input is rejected, but a non-blank value is passed untrimmed, so " VAT" keeps
   ''' its leading space.
   ''' </summary>
   Public Sub SetWhere_Tax_Name_TX_Equals(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps._Equals)
   End Sub

   Public Sub SetWhere_Tax_Name_TX_Contains(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      ' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True; the plain Equals
      ' method leaves it out.
      m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps.Contains, True)
   End Sub

   Public Sub SetWhere_Tax_Name_TX_StartsWith(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps.StartsWith, True)
   End Sub

   Public Sub SetWhere_Tax_Name_TX_EndsWith(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps.EndsWith, True)
   End Sub

   Public Sub SetWhere_Tax_Name_TX_EqualsNoCase(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' "C" maps to Contains, "SW" to StartsWith, "EW" to EndsWith, "ENC" to flagged Equals, and "E"
   ''' or empty to plain Equals. Empty is caught by the "E" branch first, and in VB a Nothing option
   ''' also compares equal to String.Empty. Any other code, such as a lowercase "c", adds nothing.
   ''' </summary>
   Public Sub SetWhere_Tax_Name_TX(value As String, QueryOption As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Tax_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   Public Sub SetWhere_Tax_Name_TX_IN_List(values As List(Of String))
      If values.Count <= 0 Then Exit Sub

      Dim QueryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
      QueryCrit.colname = "Tax_Name_TX"
      QueryCrit.op = DataqueryOps.InQuery
      QueryCrit.StaticInValues = values
   End Sub

   Public Sub SetWhere_Tax_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Tax_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
   End Sub

   Public Sub SetWhere_Tax_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Tax_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
   End Sub

   ''' <summary>
   ''' Follows the same rules as the Tax_Nr methods: blank, non-numeric and zero inputs add no
   ''' filter.
   ''' </summary>
   Public Sub SetWhere_Store_ID_Equals(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      If Not IsNumeric(value) Then Exit Sub
      If CDbl(value) = 0 Then Exit Sub
      m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
   End Sub

   Public Sub SetWhere_Store_ID_GreaterThan(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      If Not IsNumeric(value) Then Exit Sub
      m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
   End Sub

   Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
      If values.Count <= 0 Then Exit Sub

      Dim QueryCrit As DataQueryCriteria = DataQuery.NewQueryCriteria()
      QueryCrit.colname = "Store_ID"
      QueryCrit.op = DataqueryOps.InQuery
      QueryCrit.StaticInValues = values
   End Sub

   Public Sub SetWhere_Store_ID_IsNull()
      m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
   End Sub

   Public Sub SetWhere_Store_ID_IsNotNull()
      m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
   End Sub

   ''' <summary>
   ''' IsDate guards CDate from throwing; both use the current culture. No TruncDate is set here,
   ''' unlike SetWhere_Sale_DT_DateTrunc.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_Equals(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      If Not IsDate(value) Then Exit Sub
      m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
   End Sub

   ''' <summary>
   ''' Defaults TruncDate to True.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String)
      SetWhere_Sale_DT_Range(StartValue, EndValue, True)
   End Sub

   ''' <summary>
   ''' If both values are valid dates, this adds a Between criterion. If only the start is valid
   ''' (the end is blank, Nothing or unparsable), it adds an Equals on the start alone. If the start
   ''' is invalid, it adds nothing.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
      If StartValue Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
         With m_DataQuery.NewQueryCriteria
            .colname = "Sale_DT"
            .value = CDate(StartValue)
            .Endvalue = CDate(EndValue)
            .op = DataqueryOps.Between
            .TruncDate = TruncDateField
         End With
      ElseIf IsDate(StartValue) Then
         With m_DataQuery.NewQueryCriteria
            .colname = "Sale_DT"
            .value = CDate(StartValue)
            .op = DataqueryOps._Equals
            .TruncDate = TruncDateField
            .DataType = "DateTime"
         End With
      End If
   End Sub

   ''' <summary>
   ''' Gives the same result as the start-only branch of the range method, except that TruncDate is
   ''' always True here.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_DateTrunc(value As String)
      If value Is Nothing Then Exit Sub
      If String.IsNullOrEmpty(value.Trim) Then Exit Sub
      If Not IsDate(value) Then Exit Sub
      With m_DataQuery.NewQueryCriteria
         .colname = "Sale_DT"
         .value = CDate(value)
         .op = DataqueryOps._Equals
         .TruncDate = True
         .DataType = "DateTime"
      End With
   End Sub

   ''' <summary>
   ''' Takes a Date rather than text, so there is no validation; passing Nothing gives
   ''' Date.MinValue.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_GreaterThan(value As Date)
      m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
   End Sub

   Public Sub SetWhere_Sale_DT_LessThan(value As Date)
      m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
   End Sub

   ''' <summary>
   ''' The value is String.Empty because the null checks take no operand, even though the column is
   ''' typed "DateTime".
   ''' </summary>
   Public Sub SetWhere_Sale_DT_IsNull()
      m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
   End Sub

   Public Sub SetWhere_Sale_DT_IsNotNull()
      m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
   End Sub

#End Region

End Class
