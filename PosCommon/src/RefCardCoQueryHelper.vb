''' <summary>
''' Builds a query filter over the columns Ref_Card_Co_CD, Name_TX, Creat_DT, Creat_BY, Mod_DT,
''' Mod_BY and Activ_YN by adding criteria to the inherited m_DataQuery object. Each SetWhere call
''' adds at most one criterion, so a caller builds a filter by calling several of them in turn.
''' String setters add nothing for null or whitespace-only input, so a blank search field adds no
''' filter. Date setters also skip text that IsDate rejects. The QueryOption setters pick one
''' operator from a short code, and the IsNull setters need no input value.
''' </summary>
Public Class RefCardCoQueryHelper : Inherits GalriVik.BaseQueryHelper

Public Sub New()
   MyBase.New()
   ' Name_TX is the default sort column; a caller can overwrite OrderBy after construction.
   Me.OrderBy = "Name_TX"
End Sub

Public Sub SetWhere_Ref_Card_Co_CD_Equals(ByVal value As String)
   ' Trim is used only for this emptiness test, so "  " adds nothing, while a non-blank value such
   ' as " ab " is passed on with its spaces intact.
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      ' No trailing flag is passed here, unlike the Contains, StartsWith, EndsWith and
      ' EqualsNoCase variants, which all pass True.
      m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals)
   End If
End Sub

Public Sub SetWhere_Ref_Card_Co_CD_Contains(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
   End If
End Sub

Public Sub SetWhere_Ref_Card_Co_CD_StartsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End If
End Sub

Public Sub SetWhere_Ref_Card_Co_CD_EndsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End If
End Sub

Public Sub SetWhere_Ref_Card_Co_CD_EqualsNoCase(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      ' This call differs from SetWhere_Ref_Card_Co_CD_Equals only by the trailing True passed to
      ' AddCriteria.
      m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
   End If
End Sub

''' <summary>
''' QueryOption codes map as follows: "C" is contains, "E" or empty is plain equality, "SW" is
''' starts-with, "EW" is ends-with, and "ENC" is equality with the True flag. Any other code adds no
''' criterion. The checks run in order, and the first match wins.
''' </summary>
Public Sub SetWhere_Ref_Card_Co_CD(ByVal value As String, ByVal QueryOption As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End If
End Sub

Public Sub SetWhere_Ref_Card_Co_CD_IsNull()
   ' String.Empty is passed only to fill the value argument, because an IsNull test compares
   ' against no value.
   m_DataQuery.AddCriteria("Ref_Card_Co_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End If
End Sub

Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End If
End Sub

Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End If
End Sub

Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End If
End Sub

Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
   End If
End Sub

''' <summary>
''' This method uses the same code-to-operator mapping as SetWhere_Ref_Card_Co_CD, applied to
''' Name_TX. For example, ("Smi", "SW") adds a starts-with criterion, and ("Smi", "X") adds nothing.
''' </summary>
Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End If
End Sub

Public Sub SetWhere_Name_TX_IsNull()
   m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      ' IsDate and CDate parse with the current culture, so the same text can be accepted or read
      ' differently on machines with different regional settings.
      If IsDate(value) Then
         ' The value is converted to a Date before it is stored, so the criterion carries a
         ' DateTime rather than the raw text.
         m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
      End If
   End If
End Sub

Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
   ' This overload sets TruncDateField to True, so callers that omit the flag get date truncation.
   SetWhere_Creat_DT_Range(StartValue, EndValue, True)
End Sub

''' <summary>
''' A blank StartValue adds nothing, even when EndValue is a valid date.
''' </summary>
Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
   If (StartValue IsNot Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
      ' Both ends must parse for a Between criterion. IsDate returns False for Nothing, so a null
      ' EndValue falls through to the next branch.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
         ' NewQueryCriteria is used here instead of AddCriteria, because that call takes no end
         ' value or truncation flag.
         With m_DataQuery.NewQueryCriteria
         .colname = "Creat_DT"
         .value = CDate(StartValue)
         .Endvalue = CDate(EndValue)
         .op = GalriVik.DataqueryOps.Between
         .TruncDate = TruncDateField
         End With
      ElseIf IsDate(StartValue) Then
         With m_DataQuery.NewQueryCriteria
         .colname = "Creat_DT"
         .value = CDate(StartValue)
         .op = GalriVik.DataqueryOps._Equals
         .TruncDate = TruncDateField
         .DataType = "DateTime"
         End With
      End If
   End If
End Sub

Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If IsDate(value) Then
         With m_DataQuery.NewQueryCriteria
         .colname = "Creat_DT"
         .value = CDate(value)
         .op = GalriVik.DataqueryOps._Equals
         ' Truncation is always on here, regardless of any caller setting. This is the only
         ' difference from SetWhere_Creat_DT_Equals, which never sets TruncDate.
         .TruncDate = True
         .DataType = "DateTime"
         End With
      End If
   End If
End Sub

''' <summary>
''' The parameter is already a Date, so there is no blank or IsDate check, and every call adds a
''' criterion.
''' </summary>
Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
   m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
End Sub

Public Sub SetWhere_Creat_DT_IsNull()
   ' DateTime is given as the data type even though String.Empty fills the value slot, to match
   ' the other Creat_DT criteria.
   m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
   End If
End Sub

Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
   End If
End Sub

Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End If
End Sub

Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End If
End Sub

Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
   End If
End Sub

''' <summary>
''' This method uses the same QueryOption mapping as the other string columns. An unrecognised code
''' silently leaves Creat_BY unfiltered.
''' </summary>
Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End If
End Sub

Public Sub SetWhere_Creat_BY_IsNull()
   m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

''' <summary>
''' This method mirrors SetWhere_Creat_DT_Equals for Mod_DT: blank or unparseable text adds nothing.
''' </summary>
Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If IsDate(value) Then
         m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
      End If
   End If
End Sub

''' <summary>
''' As with Creat_DT, this two-argument form truncates dates by default.
''' </summary>
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
   SetWhere_Mod_DT_Range(StartValue, EndValue, True)
End Sub

''' <summary>
''' For a valid start, this adds Between when EndValue also parses, and otherwise adds equality on
''' the start. For a blank or unparseable start, it adds nothing.
''' </summary>
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
   If (StartValue IsNot Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
         With m_DataQuery.NewQueryCriteria
         .colname = "Mod_DT"
         .value = CDate(StartValue)
         .Endvalue = CDate(EndValue)
         .op = GalriVik.DataqueryOps.Between
         .TruncDate = TruncDateField
         End With
      ElseIf IsDate(StartValue) Then
         With m_DataQuery.NewQueryCriteria
         .colname = "Mod_DT"
         .value = CDate(StartValue)
         .op = GalriVik.DataqueryOps._Equals
         .TruncDate = TruncDateField
         .DataType = "DateTime"
         End With
      End If
   End If
End Sub

''' <summary>
''' TruncDate is forced to True on a single-date equality criterion against Mod_DT.
''' </summary>
Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If IsDate(value) Then
         With m_DataQuery.NewQueryCriteria
         .colname = "Mod_DT"
         .value = CDate(value)
         .op = GalriVik.DataqueryOps._Equals
         .TruncDate = True
         .DataType = "DateTime"
         End With
      End If
   End If
End Sub

''' <summary>
''' There is no validation here, because a Date argument always carries a value.
''' </summary>
Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
   m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
End Sub

Public Sub SetWhere_Mod_DT_IsNull()
   m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
   End If
End Sub

Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
   End If
End Sub

Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End If
End Sub

Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End If
End Sub

Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
   End If
End Sub

''' <summary>
''' This method uses the same option codes as the other string setters. Only the first matching
''' branch adds a criterion, so at most one is added per call.
''' </summary>
Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End If
End Sub

Public Sub SetWhere_Mod_BY_IsNull()
   m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

''' <summary>
''' Activ_YN is handled as an ordinary string column, so any non-blank text is accepted, not only
''' particular flag values.
''' </summary>
Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
   End If
End Sub

Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
   End If
End Sub

Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End If
End Sub

Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End If
End Sub

''' <summary>
''' Like the other EqualsNoCase setters, this passes equality plus the trailing True flag.
''' </summary>
Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
   End If
End Sub

''' <summary>
''' For example, ("Y", "") adds plain equality, ("Y", "ENC") adds equality with the True flag, and
''' ("", "E") adds nothing.
''' </summary>
Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
   If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
         m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
         m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
         m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
         m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End If
End Sub

''' <summary>
''' This needs no argument and adds an IsNull criterion on Activ_YN every time it is called.
''' </summary>
Public Sub SetWhere_Activ_YN_IsNull()
   m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub
End Class
