' Turns caller-supplied strings and dates into filter criteria on m_DataQuery, the query object
' inherited from BaseQueryHelper, for six payouts report columns: Store_ID, Reg_Num_NR,
' POS_Sale_NR, Amnt_Nr, Name_TX and Sale_DT. Each SetWhere call adds its condition to that same
' shared m_DataQuery, so several calls combine into one query. Numeric, text and date inputs are
' each checked before anything is added. Blank or unparsable input adds nothing and raises no
' error.
Imports GalriVik

Public Class V_PayoutsReportQueryHelper
    Inherits BaseQueryHelper


   Sub New()
   End Sub

   ''' <summary>
   ''' A null, blank or whitespace-only value returns at once; OrElse short-circuits, so Trim never
   ''' runs on Nothing.
   ''' </summary>
   Public Sub SetWhere_Store_ID_Equals(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      ' A value of zero counts as no filter: "0" or "0.00" passes IsNumeric, but CDbl gives 0, so
      ' nothing is added, while "12.50" is added as the Decimal 12.5. The Reg_Num_NR, POS_Sale_NR
      ' and Amnt_Nr Equals methods follow the same zero rule.
      If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
      End If
   End Sub
   Public Sub SetWhere_Store_ID_GreaterThan(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      ' Unlike the Equals variant, zero is accepted here, and AddCriteria receives the original
      ' string rather than a converted Decimal, together with the "Decimal" type name.
      If IsNumeric(value) Then
         m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
      End If

   End Sub
   ''' <summary>
   ''' The list is not checked for Nothing, so a null list throws on Count, and an empty list adds
   ''' nothing. The list object itself is assigned as the IN values.
   ''' </summary>
   Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
      If values.Count > 0 Then
         Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
         c.colname = "Store_ID"
         c.op = DataqueryOps.InQuery
         c.StaticInValues = values
      End If
   End Sub
   ''' <summary>
   ''' A null test needs no comparison value, so String.Empty fills that argument; these IsNull and
   ''' IsNotNull methods take no input and add their criterion on every call.
   ''' </summary>
   Public Sub SetWhere_Store_ID_IsNull()
      m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
   End Sub
   Public Sub SetWhere_Store_ID_IsNotNull()
      m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
   End Sub
   Public Sub SetWhere_Reg_Num_NR_Equals(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
      End If
   End Sub
   Public Sub SetWhere_Reg_Num_NR_GreaterThan(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      If IsNumeric(value) Then
         m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
      End If

   End Sub
   Public Sub SetWhere_Reg_Num_NR_IN_List(values As List(Of String))
      If values.Count > 0 Then
         Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
         c.colname = "Reg_Num_NR"
         c.op = DataqueryOps.InQuery
         c.StaticInValues = values
      End If
   End Sub
   Public Sub SetWhere_Reg_Num_NR_IsNull()
      m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
   End Sub
   Public Sub SetWhere_Reg_Num_NR_IsNotNull()
      m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
   End Sub
   Public Sub SetWhere_POS_Sale_NR_Equals(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)
      End If
   End Sub
   Public Sub SetWhere_POS_Sale_NR_GreaterThan(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      If IsNumeric(value) Then
         m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)
      End If

   End Sub
   Public Sub SetWhere_POS_Sale_NR_IN_List(values As List(Of String))
      If values.Count > 0 Then
         Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
         c.colname = "POS_Sale_NR"
         c.op = DataqueryOps.InQuery
         c.StaticInValues = values
      End If
   End Sub
   Public Sub SetWhere_POS_Sale_NR_IsNull()
      m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
   End Sub
   Public Sub SetWhere_POS_Sale_NR_IsNotNull()
      m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
   End Sub
   Public Sub SetWhere_Amnt_Nr_Equals(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         m_DataQuery.AddCriteria("Amnt_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
      End If
   End Sub
   Public Sub SetWhere_Amnt_Nr_GreaterThan(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      If IsNumeric(value) Then
         m_DataQuery.AddCriteria("Amnt_Nr", value, "Decimal", DataqueryOps.GreaterThan)
      End If

   End Sub
   Public Sub SetWhere_Amnt_Nr_IN_List(values As List(Of String))
      If values.Count > 0 Then
         Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
         c.colname = "Amnt_Nr"
         c.op = DataqueryOps.InQuery
         c.StaticInValues = values
      End If
   End Sub
   Public Sub SetWhere_Amnt_Nr_IsNull()
      m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
   End Sub
   Public Sub SetWhere_Amnt_Nr_IsNotNull()
      m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
   End Sub
   Public Sub SetWhere_Name_TX_Equals(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
   End Sub
   ''' <summary>
   ''' The trailing True argument is what separates this from Name_TX_Equals; the Contains,
   ''' StartsWith, EndsWith and EqualsNoCase variants all pass it.
   ''' </summary>
   Public Sub SetWhere_Name_TX_Contains(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
   End Sub
   Public Sub SetWhere_Name_TX_StartsWith(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
   End Sub
   Public Sub SetWhere_Name_TX_EndsWith(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
   End Sub
   Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
   End Sub
   ''' <summary>
   ''' Picks the match type from a short option code: "C" contains, "E" plain equals, "SW" starts
   ''' with, "EW" ends with, "ENC" equals with the True flag. For example, ("Smith", "SW") adds a
   ''' StartsWith criterion.
   ''' </summary>
   Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
      Else
         Exit Sub
      End If

   End Sub
   Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
      If values.Count > 0 Then
         Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
         c.colname = "Name_TX"
         c.op = DataqueryOps.InQuery
         c.StaticInValues = values
      End If
   End Sub
   Public Sub SetWhere_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
   End Sub
   Public Sub SetWhere_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
   End Sub
   Public Sub SetWhere_Sale_DT_Equals(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      ' Only strings that IsDate accepts are converted, so "not a date" adds nothing. TruncDate is
      ' left unset here, unlike in Sale_DT_DateTrunc.
      If IsDate(value) Then
         m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
      End If
   End Sub
   ''' <summary>
   ''' Calls the three-argument overload with TruncDateField set to True.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String)
      SetWhere_Sale_DT_Range(StartValue, EndValue, True)
   End Sub
   ''' <summary>
   ''' StartValue alone decides whether any filter is added. EndValue may be Nothing or blank,
   ''' because it is only passed to IsDate, which returns False for it.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
      If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
         Exit Sub
      End If

      ' When both dates are valid, a Between criterion from start to end is built. Its fields are
      ' set directly on an object from m_DataQuery.NewQueryCriteria instead of going through
      ' AddCriteria.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
         Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
         c.colname = "Sale_DT"
         c.value = CDate(StartValue)
         c.Endvalue = CDate(EndValue)
         c.op = DataqueryOps.Between
         c.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
         Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
         c.colname = "Sale_DT"
         c.value = CDate(StartValue)
         c.op = DataqueryOps._Equals
         c.TruncDate = TruncDateField
         c.DataType = "DateTime"
      Else
         Exit Sub
      End If
   End Sub
   ''' <summary>
   ''' Behaves like the single-date fallback of Sale_DT_Range, except that TruncDate is always True.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_DateTrunc(value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
         Exit Sub
      End If

      If IsDate(value) Then
         Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
         c.colname = "Sale_DT"
         c.value = CDate(value)
         c.op = DataqueryOps._Equals
         c.TruncDate = True
         c.DataType = "DateTime"
      Else
         Exit Sub
      End If
   End Sub
   ''' <summary>
   ''' Takes a Date instead of a String, so no blank check or IsDate test applies, and the value
   ''' goes to AddCriteria unchanged. Sale_DT_LessThan below works the same way.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_GreaterThan(value As Date)
      m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
   End Sub
   Public Sub SetWhere_Sale_DT_LessThan(value As Date)
      m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
   End Sub

   ''' <summary>
   ''' Null checks on the date column pass String.Empty with the "DateTime" type name, like the
   ''' other IsNull methods.
   ''' </summary>
   Public Sub SetWhere_Sale_DT_IsNull()
      m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
   End Sub
   Public Sub SetWhere_Sale_DT_IsNotNull()
      m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
   End Sub



End Class
