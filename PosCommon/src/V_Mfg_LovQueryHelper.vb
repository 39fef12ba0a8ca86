''' <summary>
''' Builds filter conditions on the inherited m_DataQuery for the columns Vendor_ID, Vendor_Name_TX,
''' Mfg_Type_CD, Mod_DT and Activ_YN. Each public method adds at most one condition, so a caller
''' combines filters by calling several methods on the same instance, and the accumulated state
''' lives in m_DataQuery rather than here. String inputs are screened first. Blank, non-numeric or
''' non-date text makes a method return without adding anything, so callers can pass raw input
''' fields and have empty ones mean no filter. Most methods call AddCriteria with a column name, a
''' value, a type tag and an operator. The list, range and date-truncation methods instead get a
''' criteria object from NewQueryCriteria and set its fields directly.
''' </summary>
Public Class V_Mfg_LovQueryHelper
Inherits GalriVik.BaseQueryHelper
	 ''' <summary>
	 ''' Zero counts as no filter, just like blank or non-numeric text: "0" or "0.00" adds nothing,
	 ''' while "12" adds Vendor_ID = 12 as a Decimal. IsNumeric must come before value &lt;&gt; 0,
	 ''' because that comparison converts the string to a number, and short-circuiting AndAlso keeps
	 ''' non-numeric text from reaching it.
	 ''' </summary>
	 Public Sub SetWhere_Vendor_ID_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then 
		 m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If 
	 End Sub
	 ''' <summary>
	 ''' Unlike the equals filter, zero is accepted here, so "0" yields Vendor_ID &gt; 0. The text
	 ''' is passed as given with the "Decimal" tag instead of being converted with CDec.
	 ''' </summary>
	 Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then 
		 m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.Greaterthan)
		End If 
	 End Sub
	''' <summary>
	''' An empty list adds nothing. Otherwise the criteria object gets the column, the InQuery
	''' operator and the caller's list as its values. The list must not be Nothing, because Count is
	''' read before any check.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
		Dim newcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			newcrit.colname = "Vendor_ID"
			newcrit.op = GalriVik.DataqueryOps.InQuery
			newcrit.StaticInValues = values
		End If
	End Sub
	 ''' <summary>
	 ''' Takes no input; String.Empty only fills the value parameter of AddCriteria.
	 ''' </summary>
	 Public Sub SetWhere_Vendor_ID_IsNull()
  		 m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	 End Sub
	 Public Sub SetWhere_Vendor_ID_IsNotNull()
     		m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	 End Sub
	 ''' <summary>
	 ''' Only Nothing and whitespace-only text are rejected. The value is passed untrimmed, so
	 ''' leading or trailing spaces stay part of the match text.
	 ''' </summary>
	 Public Sub SetWhere_Vendor_Name_TX_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 
		 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If 
	 End Sub
	 ''' <summary>
	 ''' Passes a trailing True to AddCriteria, as the StartsWith, EndsWith and EqualsNoCase
	 ''' variants do; the plain equals filter omits it.
	 ''' </summary>
	 Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 
		 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If 
	 End Sub
	 Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 
		 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If 
	 End Sub
	 Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 
		 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If 
	 End Sub
	 ''' <summary>
	 ''' Differs from SetWhere_Vendor_Name_TX_Equals only by the True flag passed to AddCriteria.
	 ''' </summary>
	 Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 
		 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If 
	 End Sub
	 ''' <summary>
	 ''' Maps a short code to one operator: "C" gives contains, "E" or an empty string gives equals,
	 ''' "SW" gives starts-with, "EW" gives ends-with, and "ENC" gives equals with the True flag.
	 ''' For example, ("Acme", "SW") adds a StartsWith condition on Vendor_Name_TX. Any other code
	 ''' matches no branch, and nothing is added. A Nothing option compares equal to String.Empty in
	 ''' VB, so it also gives plain equals.
	 ''' </summary>
	 Public Sub SetWhere_Vendor_Name_TX(value As String, QueryOption as String)
	    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 
     	    If QueryOption = "C" Then
  		    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
  		    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	        ElseIf QueryOption = "SW" Then
  		    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	        ElseIf QueryOption = "EW" Then
  		    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
  		    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If 
        End If 
	 End Sub
	Public Sub SetWhere_Vendor_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
		Dim newcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			newcrit.colname = "Vendor_Name_TX"
			newcrit.op = GalriVik.DataqueryOps.InQuery
			newcrit.StaticInValues = values
		End If
	End Sub
	 Public Sub SetWhere_Vendor_Name_TX_IsNull()
  		 m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	 End Sub
	 Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
     		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	 End Sub
	 ''' <summary>
	 ''' Same screening as the Vendor_ID equals filter: zero, blank or non-numeric text adds
	 ''' nothing.
	 ''' </summary>
	 Public Sub SetWhere_Mfg_Type_CD_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then 
		 m_DataQuery.AddCriteria("Mfg_Type_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If 
	 End Sub
	 Public Sub SetWhere_Mfg_Type_CD_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then 
		 m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", GalriVik.DataqueryOps.Greaterthan)
		End If 
	 End Sub
	Public Sub SetWhere_Mfg_Type_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
		Dim newcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			newcrit.colname = "Mfg_Type_CD"
			newcrit.op = GalriVik.DataqueryOps.InQuery
			newcrit.StaticInValues = values
		End If
	End Sub
	 Public Sub SetWhere_Mfg_Type_CD_IsNull()
  		 m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	 End Sub
	 Public Sub SetWhere_Mfg_Type_CD_IsNotNull()
     		m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	 End Sub
	 ''' <summary>
	 ''' IsDate screens the text before CDate, so parsing cannot throw here. Both read the text
	 ''' using the current culture's date conventions. Unlike the DateTrunc variant, this sets no
	 ''' TruncDate.
	 ''' </summary>
	 Public Sub SetWhere_Mod_DT_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then 
		 m_DataQuery.AddCriteria("Mod_DT", CDate(Value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If 
	 End Sub
	''' <summary>
	''' Truncation defaults to True when the caller does not give it.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
  		SetWhere_Mod_DT_Range(StartValue, EndValue, true )
 	End Sub
	 ''' <summary>
	 ''' When both ends are valid dates, a Between condition spans StartValue to EndValue. If only
	 ''' the start parses, the range becomes an equality on the start date. If the start is blank or
	 ''' unparseable, nothing is added, even when EndValue is valid. A Nothing or blank EndValue
	 ''' fails IsDate, which is how a lone start date becomes an equality.
	 ''' </summary>
	 Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue as String , TruncDateField as Boolean )
  	    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then 
    	      If isDate(StartValue) AndAlso isDate(EndValue) Then 
                  Dim newcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                  newcrit.colname = "Mod_DT"
                  newcrit.value = Cdate(StartValue)
                  newcrit.Endvalue = CDate(EndValue)
                  newcrit.op = GalriVik.DataqueryOps.Between
                  newcrit.TruncDate = TruncDateField
              Else 
                  If isDate(StartValue) Then 
                      Dim newcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                      newcrit.colname = "Mod_DT"
                      newcrit.value = CDate(StartValue)
                      newcrit.op = GalriVik.DataqueryOps._Equals
                      newcrit.TruncDate = TruncDateField
                      newcrit.DataType = "DateTime"
                  End if 
              End if 
 	    End If
	 End Sub
	''' <summary>
	''' Same as the single-date branch of the range method, but with TruncDate always set to True.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then 
                  Dim newcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                  newcrit.colname = "Mod_DT"
                  newcrit.value = CDate(Value)
                  newcrit.op = GalriVik.DataqueryOps._Equals
                  newcrit.TruncDate = true
                  newcrit.DataType = "DateTime"

		End If
	End Sub
	 ''' <summary>
	 ''' Takes a Date, not text, so there is no blank or parse check. Every call adds a condition,
	 ''' including one built from the default Date value.
	 ''' </summary>
	 Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
   		m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.Greaterthan)
  	 End Sub

	 ''' <summary>
	 ''' Like the greater-than filter, this is unconditional; passing the same date to both gives a
	 ''' strict open interval that excludes that exact instant.
	 ''' </summary>
	 Public Sub SetWhere_Mod_DT_LessThan(value As Date)
   		m_DataQuery.AddCriteria("Mod_DT", cdate(value), "DateTime", GalriVik.DataqueryOps.lessThan)
  	 End Sub
	 ''' <summary>
	 ''' String.Empty only fills the value parameter; the "DateTime" tag is kept as it is for the
	 ''' other Mod_DT filters.
	 ''' </summary>
	 Public Sub SetWhere_Mod_DT_IsNull()
  		 m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	 End Sub
	 Public Sub SetWhere_Mod_DT_IsNotNull()
     		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	 End Sub
	 ''' <summary>
	 ''' Accepts any non-blank text; nothing limits it to particular flag values.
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
	 ''' Uses the same option codes and the same handling of empty, Nothing and unknown codes as
	 ''' SetWhere_Vendor_Name_TX, applied to Activ_YN.
	 ''' </summary>
	 Public Sub SetWhere_Activ_YN(value As String, QueryOption as String)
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
	''' As with the other list filters, the values are stored as given, with no trimming or
	''' checking, and a Nothing list fails on Count.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
		Dim newcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			newcrit.colname = "Activ_YN"
			newcrit.op = GalriVik.DataqueryOps.InQuery
			newcrit.StaticInValues = values
		End If
	End Sub
	 Public Sub SetWhere_Activ_YN_IsNull()
  		 m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	 End Sub
	 Public Sub SetWhere_Activ_YN_IsNotNull()
     		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	 End Sub
End Class
