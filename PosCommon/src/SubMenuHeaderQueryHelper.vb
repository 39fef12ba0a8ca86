' Builds filter conditions for sub-menu header rows on the query object inherited from
' BaseQueryHelper, with one group of SetWhere methods for each column. Each method checks its
' input first. If the input passes, the method either calls m_DataQuery.AddCriteria with a column
' name, a value, a data-type label (Decimal, String or DateTime) and an operator, or it fills in a
' criterion object obtained from NewQueryCriteria. Input that is Nothing, blank, or fails a
' numeric or date check is ignored without error, so empty filter fields add no condition. The
' methods share only the inherited query state, and a caller combines filters by calling several
' of them in turn.
Imports GalriVik
''' <summary>
''' Declares no fields of its own; every method writes into m_DataQuery or DataQuery, both taken
''' from BaseQueryHelper.
''' </summary>
Public Class SubMenuHeaderQueryHelper
    Inherits BaseQueryHelper

#Region "Sub_Menu_Header_ID"

    ''' <summary>
    ''' Takes an Integer, so there is no parse step. Only IDs above zero produce a criterion, so 0
    ''' or a negative ID leaves the query as it was.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_NotEqualTo(ByVal SubMenuID As Integer)
        If SubMenuID > 0 Then
            ' The criterion comes from DataQuery.NewQueryCriteria and is filled in field by field
            ' rather than through AddCriteria, and no DataType is set on it.
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Sub_Menu_Header_ID"
            c.value = SubMenuID
            c.op = DataqueryOps.NotEqual
        End If
    End Sub

    ''' <summary>
    ''' Takes the ID as text. It must be non-blank, pass IsNumeric and be non-zero, so "0", "0.00"
    ''' and "abc" add nothing, while "42" is converted with CDec and added as a Decimal equality;
    ''' zero therefore also means no filter.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_Equals(value As String)
      ' AndAlso evaluates left to right and stops early, so CDbl is reached only after IsNumeric
      ' has accepted the text and cannot fail on a non-number here.
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", CDec(value), "Decimal", DataqueryOps._Equals)
      End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is allowed here, so "0" adds a greater-than-zero condition.
    ''' The value reaches AddCriteria as the original string rather than through CDec, with the
    ''' Decimal label.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_GreaterThan(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", value, "Decimal", DataqueryOps.GreaterThan)
      End If
    End Sub

  	''' <summary>
  	''' values must not be Nothing, because Count is read without a check; an empty list adds
  	''' nothing.
  	''' </summary>
  	Public Sub SetWhere_Sub_Menu_Header_ID_IN_List(values As List(Of String))
      If (values.Count > 0) Then
        Dim c = DataQuery.NewQueryCriteria()
        c.colname = "Sub_Menu_Header_ID"
        ' The operator is InQuery and the values are carried by StaticInValues; no single value
        ' and no DataType are set on this criterion.
        c.op = DataqueryOps.InQuery
        c.StaticInValues = values
	    End If
    End Sub
  
        	''' <summary>
        	''' Takes no input and always adds the criterion; String.Empty only fills the value
        	''' argument, and the Decimal label keeps the column's type.
        	''' </summary>
        	Public Sub SetWhere_Sub_Menu_Header_ID_IsNull()
			m_DataQuery.AddCriteria("Sub_Menu_Header_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
		End Sub
	    ''' <summary>
	    ''' Calling both IsNull and IsNotNull for one column adds both criteria, because nothing
	    ''' here removes an earlier one.
	    ''' </summary>
	    Public Sub SetWhere_Sub_Menu_Header_ID_IsNotNull()
	    	m_DataQuery.AddCriteria("Sub_Menu_Header_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	    End Sub
#End Region
#Region "Name_TX"

    ''' <summary>
    ''' A value of only whitespace counts as blank and is skipped, but a value that passes is sent
    ''' untrimmed, so " Soup " is matched with its spaces. No fifth argument is passed, unlike the
    ''' other text operators for this column.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
      End If
    End Sub
    ''' <summary>
    ''' Passes True as the fifth AddCriteria argument, as StartsWith, EndsWith and EqualsNoCase also
    ''' do; only the operator differs among them.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

  	''' <summary>
  	''' Same blank check and trailing True as Contains, with the StartsWith operator.
  	''' </summary>
  	Public Sub SetWhere_Name_TX_StartsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Same pattern with EndsWith; the suffix is sent untrimmed, so a trailing space in the input
  	''' is part of what is matched.
  	''' </summary>
  	Public Sub SetWhere_Name_TX_EndsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Uses the same operator as SetWhere_Name_TX_Equals; the trailing True is the only difference
  	''' between the two calls.
  	''' </summary>
  	Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Chooses the operator from a short code: C for Contains, E or empty for plain equality, SW
  	''' for StartsWith, EW for EndsWith, and ENC for equality with the trailing True. Any other code
  	''' adds nothing, and a blank value adds nothing whatever the code.
  	''' </summary>
  	Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
    	If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    				If (QueryOption = "C") Then
						    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
					    Else If ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
				    Else If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
              Else If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
				    Else If ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
				        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
					  End If
		  End If
  	End Sub
  	''' <summary>
  	''' Same list rules as the other IN_List methods: Nothing must not be passed, and an empty list
  	''' leaves the query unchanged.
  	''' </summary>
  	Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
  		  If (values.Count > 0) Then
  			    Dim c = DataQuery.NewQueryCriteria()
  			    c.colname = "Name_TX"
    		    c.op = DataqueryOps.InQuery
    		    c.StaticInValues = values
  	    End If
  	End Sub

	''' <summary>
	''' Always adds an IsNull test on Name_TX with String.Empty as the placeholder value.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
  		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
  	End Sub
  	Public Sub SetWhere_Name_TX_IsNotNull()
  		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  	End Sub
#End Region
#Region "Layout_FilePath_TX"

    ''' <summary>
    ''' Exact match on the stored layout path, sent exactly as given, leading or trailing spaces
    ''' included; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Layout_FilePath_TX_Equals(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals)
      End If
    End Sub
    ''' <summary>
    ''' Substring search on the path, with the trailing True argument that all non-plain text
    ''' operators here pass.
    ''' </summary>
    Public Sub SetWhere_Layout_FilePath_TX_Contains(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

  	''' <summary>
  	''' Prefix test on the path; for example, a folder-like prefix is matched against the start of
  	''' each stored value.
  	''' </summary>
  	Public Sub SetWhere_Layout_FilePath_TX_StartsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.StartsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_Layout_FilePath_TX_EndsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.EndsWith, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Differs from SetWhere_Layout_FilePath_TX_Equals only by the trailing True passed to
  	''' AddCriteria.
  	''' </summary>
  	Public Sub SetWhere_Layout_FilePath_TX_EqualsNoCase(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Dispatches on QueryOption in the same order as the Name_TX version: C, then E or empty, then
  	''' SW, EW and ENC. An unknown code such as "X" adds no criterion.
  	''' </summary>
  	Public Sub SetWhere_Layout_FilePath_TX(value As String, QueryOption As String)
    	If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    				If (QueryOption = "C") Then
						    m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.Contains, True)
					    Else If ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals)
				    Else If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.StartsWith, True)
              Else If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.EndsWith, True)
				    Else If ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
				        m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals, True)
					  End If
		  End If
  	End Sub
  	''' <summary>
  	''' Reads values.Count directly, so passing Nothing throws before any criterion is built.
  	''' </summary>
  	Public Sub SetWhere_Layout_FilePath_TX_IN_List(values As List(Of String))
  		  If (values.Count > 0) Then
  			    Dim c = DataQuery.NewQueryCriteria()
  			    c.colname = "Layout_FilePath_TX"
    		    c.op = DataqueryOps.InQuery
    		    c.StaticInValues = values
  	    End If
  	End Sub

	''' <summary>
	''' Needs no argument; it always adds the null test on Layout_FilePath_TX.
	''' </summary>
	Public Sub SetWhere_Layout_FilePath_TX_IsNull()
  		m_DataQuery.AddCriteria("Layout_FilePath_TX", String.Empty, "String", DataqueryOps.IsNull)
  	End Sub
  	Public Sub SetWhere_Layout_FilePath_TX_IsNotNull()
  		m_DataQuery.AddCriteria("Layout_FilePath_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  	End Sub
#End Region
#Region "Activ_YN"

    ''' <summary>
    ''' Compares the stored flag text as given. A value of " Y" is not trimmed, so it keeps its
    ''' leading space.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
      End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith are offered for this column as for every String column,
    ''' with the same trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

  	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Equality with the trailing True, for callers who pass the flag in a different letter case
  	''' from the stored one.
  	''' </summary>
  	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' With QueryOption "E" or empty, the flag goes to the plain equality call. With "ENC" it goes
  	''' to the call that carries the trailing True.
  	''' </summary>
  	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
    	If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    				If (QueryOption = "C") Then
						    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
					    Else If ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
				    Else If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
              Else If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
				    Else If ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
				        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
					  End If
		  End If
  	End Sub
  	''' <summary>
  	''' Builds an InQuery criterion over the given strings; a non-empty list such as {"Y","N"}
  	''' becomes one criterion holding both values.
  	''' </summary>
  	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
  		  If (values.Count > 0) Then
  			    Dim c = DataQuery.NewQueryCriteria()
  			    c.colname = "Activ_YN"
    		    c.op = DataqueryOps.InQuery
    		    c.StaticInValues = values
  	    End If
  	End Sub

	''' <summary>
	''' IsNull on the flag column, added unconditionally.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
  		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
  	End Sub
  	Public Sub SetWhere_Activ_YN_IsNotNull()
  		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  	End Sub
#End Region
#Region "Mod_DT"
  	''' <summary>
  	''' IsDate gates CDate, so unparseable text such as "abc" adds nothing instead of throwing. The
  	''' parsed DateTime is sent with no TruncDate flag, unlike the Range and DateTrunc methods.
  	''' </summary>
  	Public Sub SetWhere_Mod_DT_Equals(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
    		    m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
  	    End If
  	End Sub
  	  ''' <summary>
  	  ''' Two-argument form; it forwards with TruncDateField set to True, so a plain range call
  	  ''' always requests truncation.
  	  ''' </summary>
  	  Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
          SetWhere_Mod_DT_Range(StartValue, EndValue, True)
      End Sub
  	''' <summary>
  	''' StartValue is required: when it is Nothing or blank, nothing is added, even if EndValue
  	''' holds a valid date.
  	''' </summary>
  	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    	  If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' IsDate(Nothing) is False, so a missing EndValue drops to the single-date branch.
            ' When both parse, value holds the start and Endvalue the end of one Between
            ' criterion.
            If (isdate(StartValue) AndAlso isdate(EndValue)) Then
              Dim c = m_DataQuery.NewQueryCriteria()
              c.colname = "Mod_DT"
              c.value = CDate(StartValue)
              c.Endvalue = CDate(EndValue)
              c.op = DataqueryOps.Between
              c.TruncDate = TruncDateField
            ElseIf isdate(StartValue) Then
              Dim c = m_DataQuery.NewQueryCriteria()
              c.colname = "Mod_DT"
              c.value = CDate(StartValue)
              c.op = DataqueryOps._Equals
              c.TruncDate = TruncDateField
              c.DataType = "DateTime"
            End If
      End If
  	End Sub
  	''' <summary>
  	''' Builds the same criterion as the single-date branch of the range method, except that
  	''' TruncDate is always True whatever the caller wants.
  	''' </summary>
  	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso isdate(value)) Then
    		Dim c = m_DataQuery.NewQueryCriteria()
			c.colname = "Mod_DT"
			c.value = CDate(value)
    		c.op = DataqueryOps._Equals
    		c.TruncDate = True
    		c.DataType = "DateTime"
  	    End If
  	End Sub

   ''' <summary>
   ''' No validation is done: the DateTime is passed straight through, so an unset DateTime is used
   ''' as a real bound.
   ''' </summary>
   Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper-bound counterpart of SetWhere_Mod_DT_GreaterThan. Calling both gives two separate
    ''' criteria, with no TruncDate setting on either.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The DateTime label goes with the String.Empty placeholder; no date parsing happens for the
    ''' null tests.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
  		  m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  	End Sub
  	  Public Sub SetWhere_Mod_DT_IsNotNull()
  		    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  	  End Sub
#End Region
#Region "Mod_BY"

    ''' <summary>
    ''' Exact match on the modifier text, skipped when the input is blank.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
      End If
    End Sub
    ''' <summary>
    ''' Substring match on the modifier, with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

  	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' The same five codes as the other String columns apply. Because "E" and empty are tested
  	''' first, the ENC branch is taken only for the literal code "ENC".
  	''' </summary>
  	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
    	If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    				If (QueryOption = "C") Then
						    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
					    Else If ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
				    Else If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
              Else If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
				    Else If ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
				        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
					  End If
		  End If
  	End Sub
  	''' <summary>
  	''' An empty list is the no-filter case; Nothing fails on the Count check.
  	''' </summary>
  	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
  		  If (values.Count > 0) Then
  			    Dim c = DataQuery.NewQueryCriteria()
  			    c.colname = "Mod_BY"
    		    c.op = DataqueryOps.InQuery
    		    c.StaticInValues = values
  	    End If
  	End Sub

	Public Sub SetWhere_Mod_BY_IsNull()
  		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
  	End Sub
  	Public Sub SetWhere_Mod_BY_IsNotNull()
  		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
  	End Sub
#End Region
#Region "Creat_DT"
  	''' <summary>
  	''' Creat_DT mirrors Mod_DT: text that fails IsDate is ignored, and text that passes is sent as
  	''' a DateTime equality without TruncDate.
  	''' </summary>
  	Public Sub SetWhere_Creat_DT_Equals(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
    		    m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
  	    End If
  	End Sub
  	   ''' <summary>
  	   ''' Defaults TruncDateField to True, the same as the Mod_DT range overload.
  	   ''' </summary>
  	   Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
          SetWhere_Creat_DT_Range(StartValue, EndValue, True)
      End Sub
  	''' <summary>
  	''' A blank StartValue cancels the whole call, even when EndValue is valid.
  	''' </summary>
  	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    	  If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both ends parse: one Between criterion, with Endvalue holding the upper bound and
            ' TruncDate passed through.
            If (isdate(StartValue) AndAlso isdate(EndValue)) Then
              Dim c = m_DataQuery.NewQueryCriteria()
              c.colname = "Creat_DT"
              c.value = CDate(StartValue)
              c.Endvalue = CDate(EndValue)
              c.op = DataqueryOps.Between
              c.TruncDate = TruncDateField
            ElseIf isdate(StartValue) Then
              Dim c = m_DataQuery.NewQueryCriteria()
              c.colname = "Creat_DT"
              c.value = CDate(StartValue)
              c.op = DataqueryOps._Equals
              c.TruncDate = TruncDateField
              c.DataType = "DateTime"
            End If
      End If
  	End Sub
  	''' <summary>
  	''' Forces TruncDate to True; otherwise it matches the single-date path of
  	''' SetWhere_Creat_DT_Range.
  	''' </summary>
  	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso isdate(value)) Then
    		Dim c = m_DataQuery.NewQueryCriteria()
			c.colname = "Creat_DT"
			c.value = CDate(value)
    		c.op = DataqueryOps._Equals
    		c.TruncDate = True
    		c.DataType = "DateTime"
  	    End If
  	End Sub
  
      ''' <summary>
      ''' Takes a DateTime, so the caller does the parsing, and any value, including the default, is
      ''' accepted.
      ''' </summary>
      Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    
  	''' <summary>
  	''' Unconditional null test on the creation date.
  	''' </summary>
  	Public Sub SetWhere_Creat_DT_IsNull()
  		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  	End Sub
  	Public Sub SetWhere_Creat_DT_IsNotNull()
  		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  	End Sub
#End Region
#Region "Creat_BY"

    ''' <summary>
    ''' Plain equality on the creator text; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
      End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

  	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Same as SetWhere_Creat_BY_Equals apart from the trailing True argument.
  	''' </summary>
  	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' For example, ("adm", "SW") adds a StartsWith criterion for "adm" with True, ("adm", "") adds
  	''' plain equality, and ("adm", "x") adds nothing.
  	''' </summary>
  	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
    	If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    				If (QueryOption = "C") Then
						    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
					    Else If ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
				    Else If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
              Else If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
				    Else If ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
				        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
					  End If
		  End If
  	End Sub
  	''' <summary>
  	''' InQuery over the given creator names; StaticInValues receives the caller's list.
  	''' </summary>
  	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
  		  If (values.Count > 0) Then
  			    Dim c = DataQuery.NewQueryCriteria()
  			    c.colname = "Creat_BY"
    		    c.op = DataqueryOps.InQuery
    		    c.StaticInValues = values
  	    End If
  	End Sub

	Public Sub SetWhere_Creat_BY_IsNull()
  		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
  	End Sub
  	Public Sub SetWhere_Creat_BY_IsNotNull()
  		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
  	End Sub
#End Region
#Region "Ref_Sub_Menu_Type_CD"

    ''' <summary>
    ''' Equality on the sub-menu type code as given; a code with surrounding spaces is sent with
    ''' those spaces.
    ''' </summary>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_Equals(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals)
      End If
    End Sub
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_Contains(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

  	Public Sub SetWhere_Ref_Sub_Menu_Type_CD_StartsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.StartsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_Ref_Sub_Menu_Type_CD_EndsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.EndsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_Ref_Sub_Menu_Type_CD_EqualsNoCase(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Maps QueryOption to an operator in the same order as the other String columns; a blank value
  	''' skips the whole selection.
  	''' </summary>
  	Public Sub SetWhere_Ref_Sub_Menu_Type_CD(value As String, QueryOption As String)
    	If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    				If (QueryOption = "C") Then
						    m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.Contains, True)
					    Else If ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals)
				    Else If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.StartsWith, True)
              Else If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.EndsWith, True)
				    Else If ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
				        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals, True)
					  End If
		  End If
  	End Sub
  	''' <summary>
  	''' Typical use is a set of type codes; an empty list leaves the query unchanged.
  	''' </summary>
  	Public Sub SetWhere_Ref_Sub_Menu_Type_CD_IN_List(values As List(Of String))
  		  If (values.Count > 0) Then
  			    Dim c = DataQuery.NewQueryCriteria()
  			    c.colname = "Ref_Sub_Menu_Type_CD"
    		    c.op = DataqueryOps.InQuery
    		    c.StaticInValues = values
  	    End If
  	End Sub

	''' <summary>
	''' Always adds the null test on the type code.
	''' </summary>
	Public Sub SetWhere_Ref_Sub_Menu_Type_CD_IsNull()
  		m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
  	End Sub
  	Public Sub SetWhere_Ref_Sub_Menu_Type_CD_IsNotNull()
  		m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
  	End Sub
#End Region
#Region "Sub_Menu_No_TX"

    ''' <summary>
    ''' Sub_Menu_No_TX is labelled String, so numbers are matched as text: "07" and "7" are
    ''' different values here.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_No_TX_Equals(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals)
      End If
    End Sub
    ''' <summary>
    ''' Because the column is handled as text, a Contains test with "7" also matches "17" and "70".
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_No_TX_Contains(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

  	Public Sub SetWhere_Sub_Menu_No_TX_StartsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.StartsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_Sub_Menu_No_TX_EndsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.EndsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_Sub_Menu_No_TX_EqualsNoCase(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Same code table as the other String columns; "E" and empty give plain equality, and "ENC"
  	''' gives equality with the trailing True.
  	''' </summary>
  	Public Sub SetWhere_Sub_Menu_No_TX(value As String, QueryOption As String)
    	If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    				If (QueryOption = "C") Then
						    m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.Contains, True)
					    Else If ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals)
				    Else If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.StartsWith, True)
              Else If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.EndsWith, True)
				    Else If ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
				        m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals, True)
					  End If
		  End If
  	End Sub
  	''' <summary>
  	''' Values stay strings in StaticInValues, consistent with the String handling of this column.
  	''' </summary>
  	Public Sub SetWhere_Sub_Menu_No_TX_IN_List(values As List(Of String))
  		  If (values.Count > 0) Then
  			    Dim c = DataQuery.NewQueryCriteria()
  			    c.colname = "Sub_Menu_No_TX"
    		    c.op = DataqueryOps.InQuery
    		    c.StaticInValues = values
  	    End If
  	End Sub

	Public Sub SetWhere_Sub_Menu_No_TX_IsNull()
  		m_DataQuery.AddCriteria("Sub_Menu_No_TX", String.Empty, "String", DataqueryOps.IsNull)
  	End Sub
  	Public Sub SetWhere_Sub_Menu_No_TX_IsNotNull()
  		m_DataQuery.AddCriteria("Sub_Menu_No_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  	End Sub
#End Region
#Region "SLAction_TX"

    ''' <summary>
    ''' Exact match on the action text; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_SLAction_TX_Equals(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals)
      End If
    End Sub
    Public Sub SetWhere_SLAction_TX_Contains(value As String)
      If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
        m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.Contains, True)
      End If
    End Sub

  	Public Sub SetWhere_SLAction_TX_StartsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.StartsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_SLAction_TX_EndsWith(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.EndsWith, True)
  	    End If
  	End Sub

  	Public Sub SetWhere_SLAction_TX_EqualsNoCase(value As String)
  		  If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    		    m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals, True)
  	    End If
  	End Sub

  	''' <summary>
  	''' Same code handling as the other text columns; an unrecognised QueryOption adds nothing and
  	''' raises no error.
  	''' </summary>
  	Public Sub SetWhere_SLAction_TX(value As String, QueryOption As String)
    	If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
    				If (QueryOption = "C") Then
						    m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.Contains, True)
					    Else If ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals)
				    Else If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.StartsWith, True)
              Else If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.EndsWith, True)
				    Else If ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
				        m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals, True)
					  End If
		  End If
  	End Sub
  	''' <summary>
  	''' The list is used only when it holds at least one entry.
  	''' </summary>
  	Public Sub SetWhere_SLAction_TX_IN_List(values As List(Of String))
  		  If (values.Count > 0) Then
  			    Dim c = DataQuery.NewQueryCriteria()
  			    c.colname = "SLAction_TX"
    		    c.op = DataqueryOps.InQuery
    		    c.StaticInValues = values
  	    End If
  	End Sub

	''' <summary>
	''' Unconditional null test on SLAction_TX.
	''' </summary>
	Public Sub SetWhere_SLAction_TX_IsNull()
  		m_DataQuery.AddCriteria("SLAction_TX", String.Empty, "String", DataqueryOps.IsNull)
  	End Sub
  	Public Sub SetWhere_SLAction_TX_IsNotNull()
  		m_DataQuery.AddCriteria("SLAction_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  	End Sub
#End Region
#Region "Store_ID"

    ''' <summary>
    ''' Same numeric rules as SetWhere_Sub_Menu_Header_ID_Equals: "7" adds Store_ID = 7 as a
    ''' Decimal, while "0" or non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        ' IsNumeric is checked before CDbl within the AndAlso chain, so "abc" stops there and is
        ' never converted.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes here, and the raw string rather than a converted number goes to AddCriteria with
    ''' the Decimal label.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The store IDs stay as strings in StaticInValues; no numeric check is applied to the list
    ''' entries.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Store_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null tests carry the Decimal label and an empty placeholder value, matching the other ID
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Layout_Json_TX"

    ''' <summary>
    ''' Exact match on the stored layout JSON text, so even a whitespace difference in the input
    ''' prevents a match.
    ''' </summary>
    Public Sub SetWhere_Layout_Json_TX_Equals(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring search inside the JSON text, for example a property name; it uses the trailing
    ''' True argument.
    ''' </summary>
    Public Sub SetWhere_Layout_Json_TX_Contains(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Layout_Json_TX_StartsWith(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Layout_Json_TX_EndsWith(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Layout_Json_TX_EqualsNoCase(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same decision table as the other String columns. Empty or Nothing QueryOption falls into the
    ''' E branch before the ENC test is reached.
    ''' </summary>
    Public Sub SetWhere_Layout_Json_TX(value As String, QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.Contains, True)
            Else If ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals)
            Else If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.StartsWith, True)
            Else If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.EndsWith, True)
            Else If ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reading values.Count means a Nothing list throws here; an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Layout_Json_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Layout_Json_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the null test on the JSON column.
    ''' </summary>
    Public Sub SetWhere_Layout_Json_TX_IsNull()
        m_DataQuery.AddCriteria("Layout_Json_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds the not-null test; combined with SetWhere_Layout_Json_TX_IsNull on the same
    ''' query, both conditions are present.
    ''' </summary>
    Public Sub SetWhere_Layout_Json_TX_IsNotNull()
        m_DataQuery.AddCriteria("Layout_Json_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
