' Builds filter criteria for a query over seven columns (Ref_Punch_CD, Name_TX, Creat_DT, Mod_DT,
' Creat_BY, Mod_BY and Activ_YN). Each public method adds at most one criterion to the m_DataQuery
' object inherited from BaseQueryHelper. The five text columns share one pattern: a blank or
' Nothing value is ignored, and any other value goes to AddCriteria with a fixed operator, or with
' an operator chosen from a short option code. The two date columns check their text with IsDate
' and convert it with CDate. They then either call AddCriteria or fill in a criterion object
' obtained from NewQueryCriteria. A caller can call several SetWhere methods on one instance so
' that their criteria collect in the same m_DataQuery.
Option Strict On
Option Explicit On

Imports GalriVik


''' <summary>
''' Holds no state of its own, and every method works through m_DataQuery. That field must therefore
''' be set by the base class before any SetWhere method is called, or the first call fails with a
''' null reference.
''' </summary>
Public Class RefPunchQueryHelper
    Inherits BaseQueryHelper


#Region "SetWhere Code Section"
      
  ''' <summary>
  ''' The exact match passes no fifth argument to AddCriteria. That is the only difference from
  ''' SetWhere_Ref_Punch_CD_EqualsNoCase below, which passes True.
  ''' </summary>
  Public Sub SetWhere_Ref_Punch_CD_Equals(ByVal value As String)
    
    ' Whitespace-only input counts as empty and adds nothing. The check only looks at a trimmed
    ' copy, so the untrimmed text is what AddCriteria receives; " A1 " is passed on with its
    ' spaces.
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps._Equals)         
  
  End Sub
      
  ''' <summary>
  ''' Contains, StartsWith and EndsWith all pass True as the fifth argument, the same flag the
  ''' EqualsNoCase variant adds to _Equals.
  ''' </summary>
  Public Sub SetWhere_Ref_Punch_CD_Contains(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps.Contains,True)         
  
  End Sub
      
  Public Sub SetWhere_Ref_Punch_CD_StartsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps.StartsWith,True)         
  
  End Sub
      
  Public Sub SetWhere_Ref_Punch_CD_EndsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps.EndsWith,True)         
  
  End Sub
      
  ''' <summary>
  ''' This calls AddCriteria exactly as SetWhere_Ref_Punch_CD_Equals does, except for the trailing
  ''' True.
  ''' </summary>
  Public Sub SetWhere_Ref_Punch_CD_EqualsNoCase(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps._Equals,True)         
  
  End Sub
                      
  ''' <summary>
  ''' Maps QueryOption to an operator: "C" gives contains, "E" or empty gives an exact match without
  ''' the flag, "SW" gives starts-with, "EW" gives ends-with, and "ENC" gives _Equals with the True
  ''' flag. The codes are compared exactly, so "c" or " C" match no branch and the call adds nothing
  ''' without any error. A Nothing option equals String.Empty under VB string comparison, so it
  ''' takes the "E" branch.
  ''' </summary>
  Public Sub SetWhere_Ref_Punch_CD(ByVal value As String ,ByVal QueryOption As String )
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    If QueryOption="C" Then
        Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps.Contains,True)         
    ElseIf QueryOption="E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps._Equals)         
    ElseIf QueryOption="SW" Then
        Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps.StartsWith,True)         
    ElseIf QueryOption="EW" Then
        Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps.EndsWith,True)         
    ElseIf QueryOption="ENC" Or QueryOption = String.Empty  Then
        Me.m_DataQuery.AddCriteria("Ref_Punch_CD",value,"String",DataqueryOps._Equals,True)         
    End If
  
  End Sub
      
  ''' <summary>
  ''' Takes no input, so every call adds a criterion. String.Empty fills the value argument of
  ''' AddCriteria alongside the IsNull operator.
  ''' </summary>
  Public Sub SetWhere_Ref_Punch_CD_IsNull()
    
    Me.m_DataQuery.AddCriteria("Ref_Punch_CD",String.Empty,"String",DataqueryOps.IsNull)  
       
  End Sub
      
  ''' <summary>
  ''' The Name_TX methods repeat the Ref_Punch_CD set exactly, with the same guard, operators and
  ''' flags; only the column name passed to AddCriteria differs.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps._Equals)         
  
  End Sub
      
  Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.Contains,True)         
  
  End Sub
      
  Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.StartsWith,True)         
  
  End Sub
      
  Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.EndsWith,True)         
  
  End Sub
      
  Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps._Equals,True)         
  
  End Sub
                      
  ''' <summary>
  ''' As in the Ref_Punch_CD dispatcher, an unknown code falls through every branch and adds no
  ''' criterion.
  ''' </summary>
  Public Sub SetWhere_Name_TX(ByVal value As String ,ByVal QueryOption As String )
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    If QueryOption="C" Then
        Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.Contains,True)         
    ElseIf QueryOption="E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps._Equals)         
    ElseIf QueryOption="SW" Then
        Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.StartsWith,True)         
    ElseIf QueryOption="EW" Then
        Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.EndsWith,True)         
    ElseIf QueryOption="ENC" Or QueryOption = String.Empty  Then
        Me.m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps._Equals,True)         
    End If
  
  End Sub
      
  ''' <summary>
  ''' Adds an IsNull criterion on Name_TX whenever it is called; there is no input to validate.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IsNull()
    
    Me.m_DataQuery.AddCriteria("Name_TX",String.Empty,"String",DataqueryOps.IsNull)  
       
  End Sub
      
  ''' <summary>
  ''' Text that IsDate rejects is dropped without an exception, so a caller cannot tell a malformed
  ''' date from no filter. CType then parses under the same current-culture rules that IsDate used,
  ''' so the conversion succeeds once the check has passed.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Equals(ByVal value As String )
          
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return         
      
    If IsDate(value)= False Then Return
    
    ' Goes through AddCriteria, which sets no TruncDate. Use SetWhere_Creat_DT_DateTrunc when only
    ' the date part should be matched.
    Me.m_DataQuery.AddCriteria("Creat_DT",CType(value,Date),"DateTime",DataqueryOps._Equals)
     
  End Sub
      
  ''' <summary>
  ''' Delegates to the three-argument overload with TruncDateField set to True.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String )
           
    SetWhere_Creat_DT_Range(StartValue,EndValue,true)
    
  End Sub
      
  ''' <summary>
  ''' There are three outcomes. A blank start adds nothing. A parseable start and end give a Between
  ''' criterion. A parseable start with a blank, Nothing or unparseable end falls back to an _Equals
  ''' criterion on the start date alone. For example, a valid start with an end of "abc" and
  ''' TruncDateField True builds the same criterion as SetWhere_Creat_DT_DateTrunc on that start. An
  ''' unparseable start builds nothing, whatever the end is.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
      
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return         
      
    ' IsDate(Nothing) returns False, so a missing end value takes this branch instead of reaching
    ' CDate(EndValue) below and throwing.
    If IsDate(StartValue)= False OrElse IsDate(EndValue)= False  Then 
    
      If IsDate(StartValue)= True Then
            ' The criterion is filled field by field from NewQueryCriteria instead of through
            ' AddCriteria. This is how TruncDate gets set, since none of the AddCriteria calls in
            ' this file pass it.
            Dim qrycriteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qrycriteria.colname = "Creat_DT"
            qrycriteria.value = Cdate(StartValue)
            qrycriteria.op = dataqueryOps._Equals
            qrycriteria.TruncDate = TruncDateField
            qrycriteria.DataType = "DateTime"
      End If
      
      Return
    End If
     
      ' Nothing checks that StartValue comes before EndValue; the two dates are stored in the
      ' order the caller gave them.
      Dim qrycriteria2 As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      qrycriteria2.colname = "Creat_DT"
      qrycriteria2.value= CDate(StartValue)
      qrycriteria2.Endvalue = CDate(EndValue)
      qrycriteria2.Op = dataqueryOps.Between
      qrycriteria2.TruncDate = TruncDateField
  
  End Sub
      
  ''' <summary>
  ''' Builds an _Equals criterion with TruncDate forced to True, whereas SetWhere_Creat_DT_Equals
  ''' goes through AddCriteria with no truncation setting. Blank or unparseable text adds nothing.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
       
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return         
      
    If IsDate(value)= False Then Return
    
      Dim qrycriteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      qrycriteria.colname = "Creat_DT"
      qrycriteria.value = Cdate(value)
      qrycriteria.op = dataqueryOps._Equals
      qrycriteria.TruncDate = True
      qrycriteria.DataType = "DateTime"
     
              
  End Sub
          
  ''' <summary>
  ''' Takes a Date rather than text, so there is no parsing or emptiness check, and every call adds
  ''' a criterion.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
          
    Me.m_DataQuery.AddCriteria("Creat_DT",value,"DateTime",DataqueryOps.GreaterThan)  
    
  End Sub
          
  ''' <summary>
  ''' Like GreaterThan, it adds a criterion unconditionally with the Date exactly as given, with no
  ''' truncation.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
          
    Me.m_DataQuery.AddCriteria("Creat_DT",value,"DateTime",DataqueryOps.LessThan)  
    
  End Sub
      
  ''' <summary>
  ''' The DateTime IsNull criterion also carries String.Empty as its value, the same as the text
  ''' columns' IsNull methods.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNull()
    
    Me.m_DataQuery.AddCriteria("Creat_DT",String.Empty,"DateTime",DataqueryOps.IsNull)  
  
  End Sub
      
  ''' <summary>
  ''' The Mod_DT methods repeat the Creat_DT ones above, with the same parsing, fallbacks and
  ''' truncation handling; only the column name differs.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Equals(ByVal value As String )
          
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return         
      
    If IsDate(value)= False Then Return
    
    Me.m_DataQuery.AddCriteria("Mod_DT",CType(value,Date),"DateTime",DataqueryOps._Equals)
     
  End Sub
      
  ''' <summary>
  ''' Delegates to the three-argument overload with TruncDateField set to True.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String )
           
    SetWhere_Mod_DT_Range(StartValue,EndValue,true)
    
  End Sub
      
  ''' <summary>
  ''' As with Creat_DT: a blank start adds nothing, a bad or missing end falls back to _Equals on
  ''' the start, and two parseable dates give Between.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
      
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return         
      
    ' A missing end must be caught here, because CDate(EndValue) below would throw on text that
    ' IsDate rejects.
    If IsDate(StartValue)= False OrElse IsDate(EndValue)= False  Then 
    
      If IsDate(StartValue)= True Then
            Dim qrycriteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qrycriteria.colname = "Mod_DT"
            qrycriteria.value = Cdate(StartValue)
            qrycriteria.op = dataqueryOps._Equals
            qrycriteria.TruncDate = TruncDateField
            qrycriteria.DataType = "DateTime"
      End If
      
      Return
    End If
     
      ' The start and end are kept in the order given, without any swap or ordering check.
      Dim qrycriteria2 As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      qrycriteria2.colname = "Mod_DT"
      qrycriteria2.value= CDate(StartValue)
      qrycriteria2.Endvalue = CDate(EndValue)
      qrycriteria2.Op = dataqueryOps.Between
      qrycriteria2.TruncDate = TruncDateField
  
  End Sub
      
  ''' <summary>
  ''' Forces TruncDate to True, regardless of the flag the range overloads take.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
       
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return         
      
    If IsDate(value)= False Then Return
    
      Dim qrycriteria As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
      qrycriteria.colname = "Mod_DT"
      qrycriteria.value = Cdate(value)
      qrycriteria.op = dataqueryOps._Equals
      qrycriteria.TruncDate = True
      qrycriteria.DataType = "DateTime"
     
              
  End Sub
          
  ''' <summary>
  ''' No validation happens, because the parameter is already a Date.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
          
    Me.m_DataQuery.AddCriteria("Mod_DT",value,"DateTime",DataqueryOps.GreaterThan)  
    
  End Sub
          
  Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
          
    Me.m_DataQuery.AddCriteria("Mod_DT",value,"DateTime",DataqueryOps.LessThan)  
    
  End Sub
      
  ''' <summary>
  ''' Always adds an IsNull criterion on Mod_DT.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_IsNull()
    
    Me.m_DataQuery.AddCriteria("Mod_DT",String.Empty,"DateTime",DataqueryOps.IsNull)  
  
  End Sub
      
  ''' <summary>
  ''' The Creat_BY methods repeat the Ref_Punch_CD text pattern, with the same blank-input guard and
  ''' the same True flag on every operator except the plain exact match.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps._Equals)         
  
  End Sub
      
  Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.Contains,True)         
  
  End Sub
      
  Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.StartsWith,True)         
  
  End Sub
      
  Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.EndsWith,True)         
  
  End Sub
      
  Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps._Equals,True)         
  
  End Sub
                      
  ''' <summary>
  ''' Uses the same option codes as the other dispatchers; a Nothing or empty option gives an exact
  ''' match, and unknown codes add nothing.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(ByVal value As String ,ByVal QueryOption As String )
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    If QueryOption="C" Then
        Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.Contains,True)         
    ElseIf QueryOption="E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps._Equals)         
    ElseIf QueryOption="SW" Then
        Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.StartsWith,True)         
    ElseIf QueryOption="EW" Then
        Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.EndsWith,True)         
    ElseIf QueryOption="ENC" Or QueryOption = String.Empty  Then
        Me.m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps._Equals,True)         
    End If
  
  End Sub
      
  ''' <summary>
  ''' Always adds an IsNull criterion on Creat_BY.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IsNull()
    
    Me.m_DataQuery.AddCriteria("Creat_BY",String.Empty,"String",DataqueryOps.IsNull)  
       
  End Sub
      
  ''' <summary>
  ''' The Mod_BY methods repeat the Creat_BY set, changing only the column name.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps._Equals)         
  
  End Sub
      
  Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.Contains,True)         
  
  End Sub
      
  Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.StartsWith,True)         
  
  End Sub
      
  Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.EndsWith,True)         
  
  End Sub
      
  Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps._Equals,True)         
  
  End Sub
                      
  ''' <summary>
  ''' Uses the same option-code mapping as SetWhere_Creat_BY, and "ENC" is again the only value that
  ''' reaches the last branch.
  ''' </summary>
  Public Sub SetWhere_Mod_BY(ByVal value As String ,ByVal QueryOption As String )
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    If QueryOption="C" Then
        Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.Contains,True)         
    ElseIf QueryOption="E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps._Equals)         
    ElseIf QueryOption="SW" Then
        Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.StartsWith,True)         
    ElseIf QueryOption="EW" Then
        Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.EndsWith,True)         
    ElseIf QueryOption="ENC" Or QueryOption = String.Empty  Then
        Me.m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps._Equals,True)         
    End If
  
  End Sub
      
  ''' <summary>
  ''' Always adds an IsNull criterion on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IsNull()
    
    Me.m_DataQuery.AddCriteria("Mod_BY",String.Empty,"String",DataqueryOps.IsNull)  
       
  End Sub
      
  ''' <summary>
  ''' Activ_YN is handled as a String column with the full set of text operators, so contains,
  ''' starts-with and ends-with filters on it are accepted like those on any other text column.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps._Equals)         
  
  End Sub
      
  Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.Contains,True)         
  
  End Sub
      
  Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.StartsWith,True)         
  
  End Sub
      
  Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.EndsWith,True)         
  
  End Sub
      
  Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps._Equals,True)         
  
  End Sub
                      
  ''' <summary>
  ''' Follows the same mapping as the other dispatchers; an unrecognised code, including one in the
  ''' wrong letter case, leaves the query unchanged.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(ByVal value As String ,ByVal QueryOption As String )
    
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return                   
    
    If QueryOption="C" Then
        Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.Contains,True)         
    ElseIf QueryOption="E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps._Equals)         
    ElseIf QueryOption="SW" Then
        Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.StartsWith,True)         
    ElseIf QueryOption="EW" Then
        Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.EndsWith,True)         
    ElseIf QueryOption="ENC" Or QueryOption = String.Empty  Then
        Me.m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps._Equals,True)         
    End If
  
  End Sub
      
  ''' <summary>
  ''' Always adds an IsNull criterion on Activ_YN.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IsNull()
    
    Me.m_DataQuery.AddCriteria("Activ_YN",String.Empty,"String",DataqueryOps.IsNull)  
       
  End Sub
  
#End Region

End Class
