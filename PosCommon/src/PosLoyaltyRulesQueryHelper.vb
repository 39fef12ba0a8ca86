' Turns loosely typed filter input, mostly strings from a caller, into criteria on the query
' object inherited from GalriVik.BaseQueryHelper, one column at a time. Each column has a group of
' SetWhere methods, and the column's kind decides the group. Numeric id and amount columns are
' tagged "Decimal", date columns "DateTime", and text columns "String". Every method checks its
' input and either writes one criterion or returns without touching the query, so blank,
' non-numeric or unparsable input is dropped without an error. The class keeps no fields of its
' own, and all shared state is the inherited m_DataQuery or DataQuery object.
Imports System.Collections.Generic

''' <summary>
''' Declares no fields. Every method reads m_DataQuery or MyBase.DataQuery from the base class, so
''' the base must have that query ready before any SetWhere call.
''' </summary>
Public Class PosLoyaltyRulesQueryHelper 
  Inherits GalriVik.BaseQueryHelper


#Region "Constructors"

 ''' <summary>
 ''' Empty body. VB still runs the parameterless base constructor first, so any query setup done
 ''' there happens before a SetWhere method can be called.
 ''' </summary>
 Public Sub New()
      
    End Sub

#End Region


#Region " Where Setup Functions:  rule_id "
	''' <summary>
	''' Adds an equality test on rule_id, but only for a non-blank, numeric, non-zero string.
	''' Anything else adds nothing.
	''' </summary>
	Public Sub SetWhere_rule_id_Equals(ByVal value As String)
		' The Trim is used only for this blank test. A value such as "   " is rejected here, but
		' the untrimmed string is what IsNumeric and CDec see next.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Zero counts as "no filter". For example, "0" or "0.0" gives CDbl = 0 and no
			' criterion, while "15" passes and becomes 15D. IsNumeric runs first, so CDbl is never
			' reached for text like "abc", which would throw.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				' The criterion gets a Decimal made by CDec rather than the original string,
				' unlike the GreaterThan method below.
				m_DataQuery.AddCriteria("rule_id",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Unlike Equals, this method has no zero check, so "0" adds rule_id &gt; 0. It also passes the
	''' raw string, not a converted number, with the "Decimal" type tag.
	''' </summary>
	Public Sub SetWhere_rule_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("rule_id",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds an IN criterion from the list. An empty list adds nothing. A Nothing list throws
	''' NullReferenceException at values.Count, because no null check comes first.
	''' </summary>
	Public Sub SetWhere_rule_id_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				' Goes through NewQueryCriteria on MyBase.DataQuery instead of AddCriteria, then
				' fills in the returned object's column, operator and value list. No DataType is
				' assigned here.
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "rule_id"
				cr.op = GalriVik.DataqueryOps.InQuery
				' The caller's list object itself is assigned, so the criterion's values come
				' straight from whatever list was passed in.
				cr.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no input. The criterion is defined by column, type tag and the IsNull operator, with
	''' String.Empty passed in the value slot.
	''' </summary>
	Public Sub SetWhere_rule_id_IsNull()
		m_DataQuery.AddCriteria("rule_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Same as IsNull apart from the IsNotNull operator.
	''' </summary>
	Public Sub SetWhere_rule_id_IsNotNull()
		m_DataQuery.AddCriteria("rule_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  creat_dt "
	''' <summary>
	''' Adds an equality test on creat_dt when the string parses as a date. IsDate and CDate both
	''' parse under the current culture, so the same text can be accepted or read differently on
	''' machines with other regional settings.
	''' </summary>
	Public Sub SetWhere_creat_dt_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				' Goes through AddCriteria with the parsed Date and no TruncDate flag, unlike
				' DateTrunc and the Range fallback, which set TruncDate explicitly.
				m_DataQuery.AddCriteria("creat_dt",CDate(value),"DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub
    ''' <summary>
    ''' Two-argument form, which always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_creat_dt_Range(StartValue,EndValue,true)
	End Sub
	''' <summary>
	''' Chooses between two criteria. A valid start and a valid end give Between. A valid start with
	''' a missing or unparsable end gives a single-date equality test. A blank start adds nothing,
	''' even if the end is a valid date.
	''' </summary>
	Public Sub SetWhere_creat_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
		' Only StartValue is checked for blank. EndValue may be Nothing, because IsDate(Nothing)
		' returns False and control falls to the single-date branch.
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' Both bounds must parse before Between is used. The method does not compare them, so
			' a start later than the end is passed through as given.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				cr.colname = "creat_dt"
				cr.value = CDate(StartValue)
				cr.Endvalue = CDate(EndValue)
				cr.op = GalriVik.DataqueryOps.Between
                ' The caller's flag is copied onto the Between criterion. The two-argument
                ' overload sets it to True.
                cr.TruncDate = TruncDateField

				' Returning here is required. Otherwise the next If, whose condition
				' IsDate(StartValue) is also true, would add a second, equality criterion for the
				' same column.
				Exit Sub
			End If
			
			' Reached only when the end did not parse. For example, a valid start with EndValue ""
			' becomes an equality test on the start date alone.
			If IsDate(StartValue) Then
				
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				cr.colname = "creat_dt"
				cr.value = CDate(StartValue)
				cr.op = GalriVik.DataqueryOps._Equals
                cr.TruncDate = TruncDateField
				' DataType is set on this branch, where the Between branch above leaves it unset.
				cr.DataType="DateTime"


			End If
		End If
	End Sub

    ''' <summary>
    ''' Works the same as the Range fallback branch, except TruncDate is always True whatever the
    ''' caller wants. Blank or unparsable input adds nothing.
    ''' </summary>
    Public Sub SetWhere_creat_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                
                Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cr.colname = "creat_dt"
                cr.value = CDate(value)
                cr.op = GalriVik.DataqueryOps._Equals
                cr.TruncDate = True
                cr.DataType="DateTime"


            End If
        End If
    End Sub

	''' <summary>
	''' Takes a Date rather than a String, so there is no parsing or blank check. Passing Nothing
	''' gives Date's default value, and the criterion is still added.
	''' </summary>
	Public Sub SetWhere_creat_dt_GreaterThan(ByVal value As Date)
        
        m_DataQuery.AddCriteria("creat_dt",value,"DateTime",GalriVik.DataqueryOps.GreaterThan)
       
	End Sub

    ''' <summary>
    ''' Like GreaterThan, it adds a criterion on every call. Calling both GreaterThan and LessThan
    ''' gives an open interval with no truncation flag, where Range gives Between.
    ''' </summary>
    Public Sub SetWhere_creat_dt_LessThan(ByVal value As Date)
        
        m_DataQuery.AddCriteria("creat_dt",value,"DateTime",GalriVik.DataqueryOps.LessThan)
       
	End Sub

	''' <summary>
	''' Takes no input. String.Empty fills the value slot, and the "DateTime" tag matches the other
	''' creat_dt criteria.
	''' </summary>
	Public Sub SetWhere_creat_dt_IsNull()
		m_DataQuery.AddCriteria("creat_dt",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Pairs with IsNull and differs only in the operator.
	''' </summary>
	Public Sub SetWhere_creat_dt_IsNotNull()
		m_DataQuery.AddCriteria("creat_dt",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  creat_by "
	''' <summary>
	''' The blank test trims, but the value is passed untrimmed. So " ab " is stored with its spaces
	''' and matches only text that has them.
	''' </summary>
	Public Sub SetWhere_creat_by_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("creat_by",value,"String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Passes a fifth argument, True, that Equals does not pass. Contains, StartsWith and EndsWith
	''' all pass it.
	''' </summary>
	Public Sub SetWhere_creat_by_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("creat_by",value,"String",GalriVik.DataqueryOps.Contains,true)
		End If
	End Sub
	''' <summary>
	''' Same checks and argument pattern as Contains, with the StartsWith operator.
	''' </summary>
	Public Sub SetWhere_creat_by_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("creat_by",value,"String",GalriVik.DataqueryOps.StartsWith,true)
		End If
	End Sub
	''' <summary>
	''' Same checks and argument pattern as Contains, with the EndsWith operator.
	''' </summary>
	Public Sub SetWhere_creat_by_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("creat_by",value,"String",GalriVik.DataqueryOps.EndsWith,true)
		End If
	End Sub
	''' <summary>
	''' Uses the same _Equals operator as Equals. The only difference is the trailing True argument.
	''' </summary>
	Public Sub SetWhere_creat_by_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			m_DataQuery.AddCriteria("creat_by",value,"String",GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub

	''' <summary>
	''' Picks the operator from a short code: "C" is Contains, "E" or empty is Equals, "SW" is
	''' StartsWith, "EW" is EndsWith, and "ENC" is Equals with the trailing True. Any other code
	''' adds nothing. In VB string "=" a Nothing QueryOption compares equal to String.Empty, so it
	''' takes the "E" path.
	''' </summary>
	Public Sub SetWhere_creat_by(ByVal value As String,ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption="C" Then 
				' "C" is tested first, so a value with that code always gets the Contains operator
				' with the trailing True.
				m_DataQuery.AddCriteria("creat_by",value,"String",GalriVik.DataqueryOps.Contains,true)
			ElseIf QueryOption="E" Or QueryOption=String.Empty Then 
				' Empty and Nothing codes stop here, because this test comes before the "ENC"
				' test.
				m_DataQuery.AddCriteria("creat_by",value,"String", DataqueryOps._Equals)
			ElseIf QueryOption="SW" Then
				m_DataQuery.AddCriteria("creat_by",value,"String",GalriVik.DataqueryOps.StartsWith,true)
			ElseIf QueryOption="EW" Then
				m_DataQuery.AddCriteria("creat_by",value,"String",GalriVik.DataqueryOps.EndsWith,true)
			ElseIf QueryOption="ENC" Or QueryOption=String.Empty Then
				' The String.Empty test on this branch is never what selects it, since empty codes
				' were taken by the "E" branch. This branch runs only for "ENC".
				m_DataQuery.AddCriteria("creat_by",value,"String",GalriVik.DataqueryOps._Equals,true)
			End If
		End If
	End Sub
	''' <summary>
	''' Same IN-list build as the numeric columns. Values stay strings, and an empty list adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_creat_by_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "creat_by"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input. The "String" tag matches the other creat_by criteria.
	''' </summary>
	Public Sub SetWhere_creat_by_IsNull()
		m_DataQuery.AddCriteria("creat_by",String.Empty,"String",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_creat_by_IsNotNull()
		m_DataQuery.AddCriteria("creat_by",String.Empty,"String",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  mod_dt "
	''' <summary>
	''' Adds an equality test on mod_dt, parsed with the culture-dependent IsDate and CDate.
	''' Unparsable text is dropped without an error.
	''' </summary>
	Public Sub SetWhere_mod_dt_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				m_DataQuery.AddCriteria("mod_dt",CDate(value),"DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub
    ''' <summary>
    ''' Passes True as the truncation flag. Use the three-argument form to control it.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_mod_dt_Range(StartValue,EndValue,true)
	End Sub
	''' <summary>
	''' Same Between-or-single-date choice as the creat_dt range, applied to mod_dt. A blank
	''' StartValue adds nothing, whatever EndValue holds.
	''' </summary>
	Public Sub SetWhere_mod_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				cr.colname = "mod_dt"
				cr.value = CDate(StartValue)
				cr.Endvalue = CDate(EndValue)
				cr.op = GalriVik.DataqueryOps.Between
                cr.TruncDate = TruncDateField

				' Prevents the single-date branch below from also adding an equality criterion
				' once Between has been built.
				Exit Sub
			End If
			
			' Reached when EndValue is blank, Nothing or unparsable, leaving an equality test on
			' the start value with the caller's truncation flag.
			If IsDate(StartValue) Then
				
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				cr.colname = "mod_dt"
				cr.value = CDate(StartValue)
				cr.op = GalriVik.DataqueryOps._Equals
                cr.TruncDate = TruncDateField
				cr.DataType="DateTime"


			End If
		End If
	End Sub

    ''' <summary>
    ''' Always sets TruncDate True and DataType "DateTime" on an equality test, so callers need not
    ''' pass a flag.
    ''' </summary>
    Public Sub SetWhere_mod_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                
                Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cr.colname = "mod_dt"
                cr.value = CDate(value)
                cr.op = GalriVik.DataqueryOps._Equals
                cr.TruncDate = True
                cr.DataType="DateTime"


            End If
        End If
    End Sub

	''' <summary>
	''' There is no validation, so every call adds mod_dt &gt; value, including for a default Date.
	''' </summary>
	Public Sub SetWhere_mod_dt_GreaterThan(ByVal value As Date)
        
        m_DataQuery.AddCriteria("mod_dt",value,"DateTime",GalriVik.DataqueryOps.GreaterThan)
       
	End Sub

    ''' <summary>
    ''' Adds mod_dt &lt; value unconditionally. The value is used as given, with no truncation flag.
    ''' </summary>
    Public Sub SetWhere_mod_dt_LessThan(ByVal value As Date)
        
        m_DataQuery.AddCriteria("mod_dt",value,"DateTime",GalriVik.DataqueryOps.LessThan)
       
	End Sub

	''' <summary>
	''' String.Empty fills the value slot, and the operator alone defines the test.
	''' </summary>
	Public Sub SetWhere_mod_dt_IsNull()
		m_DataQuery.AddCriteria("mod_dt",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_mod_dt_IsNotNull()
		m_DataQuery.AddCriteria("mod_dt",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  mod_by "
	''' <summary>
	''' Only a non-blank value adds a criterion. The untrimmed string is passed with the "String"
	''' tag.
	''' </summary>
	Public Sub SetWhere_mod_by_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("mod_by",value,"String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' The trailing True argument is shared with StartsWith, EndsWith and EqualsNoCase, but not
	''' with Equals.
	''' </summary>
	Public Sub SetWhere_mod_by_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("mod_by",value,"String",GalriVik.DataqueryOps.Contains,true)
		End If
	End Sub
	Public Sub SetWhere_mod_by_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("mod_by",value,"String",GalriVik.DataqueryOps.StartsWith,true)
		End If
	End Sub
	Public Sub SetWhere_mod_by_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("mod_by",value,"String",GalriVik.DataqueryOps.EndsWith,true)
		End If
	End Sub
	''' <summary>
	''' Differs from Equals only in the trailing True passed to AddCriteria.
	''' </summary>
	Public Sub SetWhere_mod_by_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			m_DataQuery.AddCriteria("mod_by",value,"String",GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub

	''' <summary>
	''' Same code table as the creat_by dispatcher. For example, ("smith", "SW") gives StartsWith
	''' with True, and ("smith", "X") gives nothing.
	''' </summary>
	Public Sub SetWhere_mod_by(ByVal value As String,ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption="C" Then 
				m_DataQuery.AddCriteria("mod_by",value,"String",GalriVik.DataqueryOps.Contains,true)
			ElseIf QueryOption="E" Or QueryOption=String.Empty Then 
				' This branch catches empty and Nothing codes before the "ENC" test can see them.
				m_DataQuery.AddCriteria("mod_by",value,"String", DataqueryOps._Equals)
			ElseIf QueryOption="SW" Then
				m_DataQuery.AddCriteria("mod_by",value,"String",GalriVik.DataqueryOps.StartsWith,true)
			ElseIf QueryOption="EW" Then
				m_DataQuery.AddCriteria("mod_by",value,"String",GalriVik.DataqueryOps.EndsWith,true)
			ElseIf QueryOption="ENC" Or QueryOption=String.Empty Then
				' Runs only for "ENC", since empty codes were already handled above.
				m_DataQuery.AddCriteria("mod_by",value,"String",GalriVik.DataqueryOps._Equals,true)
			End If
		End If
	End Sub
	''' <summary>
	''' An empty list adds nothing. A Nothing list throws at values.Count.
	''' </summary>
	Public Sub SetWhere_mod_by_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "mod_by"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_mod_by_IsNull()
		m_DataQuery.AddCriteria("mod_by",String.Empty,"String",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_mod_by_IsNotNull()
		m_DataQuery.AddCriteria("mod_by",String.Empty,"String",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  activ_yn "
	''' <summary>
	''' Adds activ_yn = value for any non-blank text. The method does not limit the value to a fixed
	''' set of flags.
	''' </summary>
	Public Sub SetWhere_activ_yn_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("activ_yn",value,"String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' For a short flag column the Contains, StartsWith and EndsWith variants still work on any
	''' text, with the trailing True argument.
	''' </summary>
	Public Sub SetWhere_activ_yn_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("activ_yn",value,"String",GalriVik.DataqueryOps.Contains,true)
		End If
	End Sub
	Public Sub SetWhere_activ_yn_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("activ_yn",value,"String",GalriVik.DataqueryOps.StartsWith,true)
		End If
	End Sub
	Public Sub SetWhere_activ_yn_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("activ_yn",value,"String",GalriVik.DataqueryOps.EndsWith,true)
		End If
	End Sub
	''' <summary>
	''' Differs from Equals only in the trailing True argument.
	''' </summary>
	Public Sub SetWhere_activ_yn_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			m_DataQuery.AddCriteria("activ_yn",value,"String",GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub

	''' <summary>
	''' Same code table as the other text columns: "C", "E" or empty, "SW", "EW", "ENC". An unknown
	''' code adds nothing.
	''' </summary>
	Public Sub SetWhere_activ_yn(ByVal value As String,ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption="C" Then 
				m_DataQuery.AddCriteria("activ_yn",value,"String",GalriVik.DataqueryOps.Contains,true)
			ElseIf QueryOption="E" Or QueryOption=String.Empty Then 
				' Empty or Nothing QueryOption lands here as a plain Equals.
				m_DataQuery.AddCriteria("activ_yn",value,"String", DataqueryOps._Equals)
			ElseIf QueryOption="SW" Then
				m_DataQuery.AddCriteria("activ_yn",value,"String",GalriVik.DataqueryOps.StartsWith,true)
			ElseIf QueryOption="EW" Then
				m_DataQuery.AddCriteria("activ_yn",value,"String",GalriVik.DataqueryOps.EndsWith,true)
			ElseIf QueryOption="ENC" Or QueryOption=String.Empty Then
				' Reached only with "ENC", because empty codes were taken by the "E" branch.
				m_DataQuery.AddCriteria("activ_yn",value,"String",GalriVik.DataqueryOps._Equals,true)
			End If
		End If
	End Sub
	''' <summary>
	''' The passed list object becomes the IN values as is. Values are not trimmed or checked for
	''' duplicates.
	''' </summary>
	Public Sub SetWhere_activ_yn_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "activ_yn"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input is taken. The criterion comes only from the column, type tag and operator.
	''' </summary>
	Public Sub SetWhere_activ_yn_IsNull()
		m_DataQuery.AddCriteria("activ_yn",String.Empty,"String",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_activ_yn_IsNotNull()
		m_DataQuery.AddCriteria("activ_yn",String.Empty,"String",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  ref_rule_cd "
	''' <summary>
	''' Non-blank text is passed as given with the "String" tag. Blank or whitespace-only input adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_ref_rule_cd_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("ref_rule_cd",value,"String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Passes the same trailing True as the other pattern-matching methods.
	''' </summary>
	Public Sub SetWhere_ref_rule_cd_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("ref_rule_cd",value,"String",GalriVik.DataqueryOps.Contains,true)
		End If
	End Sub
	Public Sub SetWhere_ref_rule_cd_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("ref_rule_cd",value,"String",GalriVik.DataqueryOps.StartsWith,true)
		End If
	End Sub
	Public Sub SetWhere_ref_rule_cd_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			
			m_DataQuery.AddCriteria("ref_rule_cd",value,"String",GalriVik.DataqueryOps.EndsWith,true)
		End If
	End Sub
	Public Sub SetWhere_ref_rule_cd_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			m_DataQuery.AddCriteria("ref_rule_cd",value,"String",GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub

	''' <summary>
	''' Dispatches on the same codes as the other text columns. For example, ("AB", "EW") gives
	''' EndsWith with True, and ("AB", "") gives plain Equals.
	''' </summary>
	Public Sub SetWhere_ref_rule_cd(ByVal value As String,ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption="C" Then 
				m_DataQuery.AddCriteria("ref_rule_cd",value,"String",GalriVik.DataqueryOps.Contains,true)
			ElseIf QueryOption="E" Or QueryOption=String.Empty Then 
				' Empty codes and Nothing take this branch.
				m_DataQuery.AddCriteria("ref_rule_cd",value,"String", DataqueryOps._Equals)
			ElseIf QueryOption="SW" Then
				m_DataQuery.AddCriteria("ref_rule_cd",value,"String",GalriVik.DataqueryOps.StartsWith,true)
			ElseIf QueryOption="EW" Then
				m_DataQuery.AddCriteria("ref_rule_cd",value,"String",GalriVik.DataqueryOps.EndsWith,true)
			ElseIf QueryOption="ENC" Or QueryOption=String.Empty Then
				' Only "ENC" reaches this branch.
				m_DataQuery.AddCriteria("ref_rule_cd",value,"String",GalriVik.DataqueryOps._Equals,true)
			End If
		End If
	End Sub
	''' <summary>
	''' An empty list adds nothing. A Nothing list throws before any criterion is built.
	''' </summary>
	Public Sub SetWhere_ref_rule_cd_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "ref_rule_cd"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_ref_rule_cd_IsNull()
		m_DataQuery.AddCriteria("ref_rule_cd",String.Empty,"String",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_ref_rule_cd_IsNotNull()
		m_DataQuery.AddCriteria("ref_rule_cd",String.Empty,"String",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  point_amnt_nr "
	''' <summary>
	''' Zero is treated as no filter here too. For example, "0" adds nothing, while "250" adds
	''' point_amnt_nr = 250D.
	''' </summary>
	Public Sub SetWhere_point_amnt_nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("point_amnt_nr",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Accepts zero and negatives. For example, "0" adds point_amnt_nr &gt; 0, passed as the
	''' original string.
	''' </summary>
	Public Sub SetWhere_point_amnt_nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("point_amnt_nr",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' The list strings are not checked as numbers before they go into the IN criterion.
	''' </summary>
	Public Sub SetWhere_point_amnt_nr_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "point_amnt_nr"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Tagged "Decimal" like the other point_amnt_nr criteria. No value is read.
	''' </summary>
	Public Sub SetWhere_point_amnt_nr_IsNull()
		m_DataQuery.AddCriteria("point_amnt_nr",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_point_amnt_nr_IsNotNull()
		m_DataQuery.AddCriteria("point_amnt_nr",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  dept_id "
	''' <summary>
	''' Numeric, non-zero input becomes a Decimal equality test. "0", blank and non-numeric input
	''' add nothing.
	''' </summary>
	Public Sub SetWhere_dept_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("dept_id",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' There is no zero check, and the untrimmed original string is what gets passed.
	''' </summary>
	Public Sub SetWhere_dept_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("dept_id",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' Values go through as strings even though the column is tagged "Decimal" elsewhere.
	''' </summary>
	Public Sub SetWhere_dept_id_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "dept_id"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_dept_id_IsNull()
		m_DataQuery.AddCriteria("dept_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_dept_id_IsNotNull()
		m_DataQuery.AddCriteria("dept_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  category_id "
	''' <summary>
	''' Same zero-skip rule as the other numeric columns, so "0" cannot be used to match a
	''' category_id of zero.
	''' </summary>
	Public Sub SetWhere_category_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("category_id",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' "0" is accepted here and gives category_id &gt; 0.
	''' </summary>
	Public Sub SetWhere_category_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("category_id",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing. A Nothing list throws at Count.
	''' </summary>
	Public Sub SetWhere_category_id_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "category_id"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_category_id_IsNull()
		m_DataQuery.AddCriteria("category_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_category_id_IsNotNull()
		m_DataQuery.AddCriteria("category_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  sub_category_id "
	''' <summary>
	''' Only numeric, non-zero input adds a criterion, converted with CDec.
	''' </summary>
	Public Sub SetWhere_sub_category_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("sub_category_id",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' The raw string is passed with the "Decimal" tag, and zero is allowed.
	''' </summary>
	Public Sub SetWhere_sub_category_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("sub_category_id",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	Public Sub SetWhere_sub_category_id_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "sub_category_id"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_sub_category_id_IsNull()
		m_DataQuery.AddCriteria("sub_category_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_sub_category_id_IsNotNull()
		m_DataQuery.AddCriteria("sub_category_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  item_id "
	''' <summary>
	''' Non-zero numeric text becomes item_id = CDec(value). Anything else is dropped.
	''' </summary>
	Public Sub SetWhere_item_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("item_id",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Adds item_id &gt; value for any numeric text, including "0".
	''' </summary>
	Public Sub SetWhere_item_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("item_id",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	Public Sub SetWhere_item_id_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "item_id"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_item_id_IsNull()
		m_DataQuery.AddCriteria("item_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_item_id_IsNotNull()
		m_DataQuery.AddCriteria("item_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  store_id "
	''' <summary>
	''' A zero store_id cannot be matched through this method, because zero adds no criterion.
	''' </summary>
	Public Sub SetWhere_store_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("store_id",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' There is no zero check here, unlike Equals on the same column.
	''' </summary>
	Public Sub SetWhere_store_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("store_id",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	Public Sub SetWhere_store_id_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "store_id"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_store_id_IsNull()
		m_DataQuery.AddCriteria("store_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_store_id_IsNotNull()
		m_DataQuery.AddCriteria("store_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  qualifier_amnt_nr "
	''' <summary>
	''' A zero amount counts as "no filter", so a qualifier_amnt_nr equal to zero cannot be found
	''' through this method.
	''' </summary>
	Public Sub SetWhere_qualifier_amnt_nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("qualifier_amnt_nr",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' "0" passes IsNumeric and adds qualifier_amnt_nr &gt; 0.
	''' </summary>
	Public Sub SetWhere_qualifier_amnt_nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("qualifier_amnt_nr",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	Public Sub SetWhere_qualifier_amnt_nr_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "qualifier_amnt_nr"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_qualifier_amnt_nr_IsNull()
		m_DataQuery.AddCriteria("qualifier_amnt_nr",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_qualifier_amnt_nr_IsNotNull()
		m_DataQuery.AddCriteria("qualifier_amnt_nr",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  max_points_amnt_nr "
	''' <summary>
	''' Non-zero numeric text only, converted with CDec before being passed.
	''' </summary>
	Public Sub SetWhere_max_points_amnt_nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("max_points_amnt_nr",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' The raw string is passed unconverted with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_max_points_amnt_nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("max_points_amnt_nr",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	Public Sub SetWhere_max_points_amnt_nr_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "max_points_amnt_nr"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_max_points_amnt_nr_IsNull()
		m_DataQuery.AddCriteria("max_points_amnt_nr",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_max_points_amnt_nr_IsNotNull()
		m_DataQuery.AddCriteria("max_points_amnt_nr",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  promo_id "
	''' <summary>
	''' Zero and non-numeric input add nothing. Other numbers become a Decimal equality test.
	''' </summary>
	Public Sub SetWhere_promo_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("promo_id",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Any numeric text, zero included, adds promo_id &gt; value.
	''' </summary>
	Public Sub SetWhere_promo_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("promo_id",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	Public Sub SetWhere_promo_id_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "promo_id"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_promo_id_IsNull()
		m_DataQuery.AddCriteria("promo_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_promo_id_IsNotNull()
		m_DataQuery.AddCriteria("promo_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  coupon_id "
	''' <summary>
	''' Same zero-skip rule as the other numeric equality methods.
	''' </summary>
	Public Sub SetWhere_coupon_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("coupon_id",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' There is no zero check, and the original string is passed through.
	''' </summary>
	Public Sub SetWhere_coupon_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("coupon_id",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	Public Sub SetWhere_coupon_id_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "coupon_id"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_coupon_id_IsNull()
		m_DataQuery.AddCriteria("coupon_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_coupon_id_IsNotNull()
		m_DataQuery.AddCriteria("coupon_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  mfg_id "
	''' <summary>
	''' Numeric, non-zero input only. The conversion uses CDec, after CDbl has been used for the
	''' zero test.
	''' </summary>
	Public Sub SetWhere_mfg_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("mfg_id",CDec(value),"Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Adds mfg_id &gt; value for any numeric text.
	''' </summary>
	Public Sub SetWhere_mfg_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("mfg_id",value,"Decimal",GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	Public Sub SetWhere_mfg_id_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
				
				Dim cr As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
				cr.colname = "mfg_id"
				cr.op = GalriVik.DataqueryOps.InQuery
				cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_mfg_id_IsNull()
		m_DataQuery.AddCriteria("mfg_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_mfg_id_IsNotNull()
		m_DataQuery.AddCriteria("mfg_id",String.Empty,"Decimal",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  start_dt "
	''' <summary>
	''' An equality test on start_dt with the culture-dependent parse. Unparsable input is dropped.
	''' </summary>
	Public Sub SetWhere_start_dt_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				m_DataQuery.AddCriteria("start_dt",CDate(value),"DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub
    ''' <summary>
    ''' Forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_start_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_start_dt_Range(StartValue,EndValue,true)
	End Sub
	''' <summary>
	''' Valid start and end give Between. A valid start alone gives equality. A blank start gives
	''' nothing.
	''' </summary>
	Public Sub SetWhere_start_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				cr.colname = "start_dt"
				cr.value = CDate(StartValue)
				cr.Endvalue = CDate(EndValue)
				cr.op = GalriVik.DataqueryOps.Between
                cr.TruncDate = TruncDateField

				' Stops the single-date branch from adding a second start_dt criterion after
				' Between.
				Exit Sub
			End If
			
			' Reached when EndValue did not parse, and it still honours the caller's truncation
			' flag.
			If IsDate(StartValue) Then
				
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				cr.colname = "start_dt"
				cr.value = CDate(StartValue)
				cr.op = GalriVik.DataqueryOps._Equals
                cr.TruncDate = TruncDateField
				cr.DataType="DateTime"


			End If
		End If
	End Sub

    ''' <summary>
    ''' Same as the Range fallback, with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_start_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                
                Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cr.colname = "start_dt"
                cr.value = CDate(value)
                cr.op = GalriVik.DataqueryOps._Equals
                cr.TruncDate = True
                cr.DataType="DateTime"


            End If
        End If
    End Sub

	''' <summary>
	''' A Date parameter, so every call adds start_dt &gt; value without validation.
	''' </summary>
	Public Sub SetWhere_start_dt_GreaterThan(ByVal value As Date)
        
        m_DataQuery.AddCriteria("start_dt",value,"DateTime",GalriVik.DataqueryOps.GreaterThan)
       
	End Sub

    ''' <summary>
    ''' Every call adds start_dt &lt; value, with no truncation flag.
    ''' </summary>
    Public Sub SetWhere_start_dt_LessThan(ByVal value As Date)
        
        m_DataQuery.AddCriteria("start_dt",value,"DateTime",GalriVik.DataqueryOps.LessThan)
       
	End Sub

	''' <summary>
	''' Only the operator and "DateTime" tag define this criterion.
	''' </summary>
	Public Sub SetWhere_start_dt_IsNull()
		m_DataQuery.AddCriteria("start_dt",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_start_dt_IsNotNull()
		m_DataQuery.AddCriteria("start_dt",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region
#Region " Where Setup Functions:  end_dt "
	''' <summary>
	''' An equality test on end_dt when the text parses as a date. Otherwise nothing is added.
	''' </summary>
	Public Sub SetWhere_end_dt_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				m_DataQuery.AddCriteria("end_dt",CDate(value),"DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub
    ''' <summary>
    ''' Defaults the truncation flag to True.
    ''' </summary>
    Public Sub SetWhere_end_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_end_dt_Range(StartValue,EndValue,true)
	End Sub
	''' <summary>
	''' Same two-way choice as the other date ranges, applied to end_dt. The start must be non-blank
	''' for anything to be added.
	''' </summary>
	Public Sub SetWhere_end_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				cr.colname = "end_dt"
				cr.value = CDate(StartValue)
				cr.Endvalue = CDate(EndValue)
				cr.op = GalriVik.DataqueryOps.Between
                cr.TruncDate = TruncDateField

				' Needed so that a valid start does not also fall into the single-date branch and
				' add a second criterion.
				Exit Sub
			End If
			
			' Runs only when EndValue is missing or unparsable, giving an equality test on the
			' start value.
			If IsDate(StartValue) Then
				
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				cr.colname = "end_dt"
				cr.value = CDate(StartValue)
				cr.op = GalriVik.DataqueryOps._Equals
                cr.TruncDate = TruncDateField
				cr.DataType="DateTime"


			End If
		End If
	End Sub

    ''' <summary>
    ''' Forces TruncDate True on an end_dt equality test.
    ''' </summary>
    Public Sub SetWhere_end_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                
                Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cr.colname = "end_dt"
                cr.value = CDate(value)
                cr.op = GalriVik.DataqueryOps._Equals
                cr.TruncDate = True
                cr.DataType="DateTime"


            End If
        End If
    End Sub

	''' <summary>
	''' No input check, so a default Date still adds a criterion.
	''' </summary>
	Public Sub SetWhere_end_dt_GreaterThan(ByVal value As Date)
        
        m_DataQuery.AddCriteria("end_dt",value,"DateTime",GalriVik.DataqueryOps.GreaterThan)
       
	End Sub

    ''' <summary>
    ''' Adds end_dt &lt; value on every call.
    ''' </summary>
    Public Sub SetWhere_end_dt_LessThan(ByVal value As Date)
        
        m_DataQuery.AddCriteria("end_dt",value,"DateTime",GalriVik.DataqueryOps.LessThan)
       
	End Sub

	''' <summary>
	''' No value is read. String.Empty fills the slot.
	''' </summary>
	Public Sub SetWhere_end_dt_IsNull()
		m_DataQuery.AddCriteria("end_dt",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' The counterpart of IsNull, differing only in the operator.
	''' </summary>
	Public Sub SetWhere_end_dt_IsNotNull()
		m_DataQuery.AddCriteria("end_dt",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region


End Class
