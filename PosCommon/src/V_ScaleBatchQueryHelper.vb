' Builds WHERE criteria for a scale-batch view through the helper's query objects m_DataQuery and
' DataQuery, usually one criterion per call, each tied to a single column and comparison. Numeric,
' text and date columns follow separate templates. Numeric setters drop blank, non-numeric or zero
' input. Text setters drop blank input and can pick an operator from a short option code. Date
' setters parse strings and can build Between or day-truncated comparisons. Nothing here clears
' earlier criteria, so successive calls add to what the query already holds, and ignored input
' simply adds nothing; this import lets operator names such as GreaterThan, Contains and IsNull
' appear unqualified.
Imports GalriVik.DataqueryOps


Partial Public Class V_ScaleBatchQueryHelper
  Inherits GalriVik.BaseQueryHelper

#Region " SetWhere -- Column Specific"
  ''' <summary>
  ''' Adds two criteria on Ref_Batch_Status_CD, one for "OPEN" and one for "ERROR", meant to be read
  ''' as one parenthesised group. Both objects come from DataQuery.NewQueryCriteria and are only
  ''' configured in place; no AddCriteria call follows, unlike the single-value setters below.
  ''' </summary>
  Public Sub SetWhere_Ref_Batch_Status_CD_ErrorOrOpen()
    ' Creation order matters: q1 carries StartParen and q2 carries EndParen, so the OPEN test must
    ' be created first, inside the opening of the group.
    Dim q1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
    q1.StartParen = True
    q1.colname = "Ref_Batch_Status_CD"
    q1.op = GalriVik.DataqueryOps._Equals
    q1.value = "OPEN"
    ' The Or condition is set only on the first criterion. q2 keeps whatever condition
    ' NewQueryCriteria gave it.
    q1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

    Dim q2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
    q2.colname = "Ref_Batch_Status_CD"
    q2.op = GalriVik.DataqueryOps._Equals
    q2.value = "ERROR"
    ' Closing the group on q2 means any criterion added after this call sits outside the
    ' parentheses.
    q2.EndParen = True
  End Sub

  ''' <summary>
  ''' Takes integers rather than strings and writes them as one comma-separated text into
  ''' NamedSubQuery. SetWhere_Scale_Batch_ID_IN_List instead hands a string list to StaticInValues.
  ''' </summary>
  Public Sub SetWhere_Scale_Batch_ID_IN_List2(scaleBatchIds As IEnumerable(Of Integer))
    ' An empty sequence leaves the query unchanged, because the criteria object is only created
    ' inside this test.
    If CollectionHelper.NotEmpty(scaleBatchIds) Then
      Dim q1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q1.colname = "Scale_Batch_ID"
      q1.op = GalriVik.DataqueryOps.InQuery

      Dim vals As String = String.Empty
      For Each id As Integer In scaleBatchIds
        ' The separator goes before every id except the first, which is detected by vals still
        ' being empty. For ids 4, 7, 9 the loop builds "4", then "4, 7", then "4, 7, 9";
        ' duplicates are kept as given.
        If vals <> String.Empty Then
          vals &= ", "
        End If
        vals &= (id.ToString)
      Next
      q1.NamedSubQuery = vals

      ' And links this criterion to its neighbours. Unlike the ErrorOrOpen pair, no parenthesis
      ' flags are set.
      q1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
    End If
  End Sub
#End Region

End Class
Partial Public Class V_ScaleBatchQueryHelper
  Inherits GalriVik.BaseQueryHelper

  ''' <summary>
  ''' Accepts only text that is non-blank, numeric and not zero once read as a Double. "0", "0.00"
  ''' and "-0" are all dropped silently, while a negative value such as "-3" passes. The query
  ''' receives the value already converted to Decimal.
  ''' </summary>
  Public Sub SetWhere_Scale_Batch_ID_Equals(ByVal value As String)
    ' AndAlso short-circuits, so Trim is never called on Nothing, and the Double cast runs only
    ' after IsNumeric has accepted the text.
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsNumeric(value) AndAlso CType(value, Double) <> 0) Then
      m_DataQuery.AddCriteria("Scale_Batch_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Unlike the Equals setter there is no zero test, so "0" asks for Scale_Batch_ID greater than
  ''' zero. The string itself is passed unconverted, labelled "Decimal".
  ''' </summary>
  Public Sub SetWhere_Scale_Batch_ID_GreaterThan(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Scale_Batch_ID", value, "Decimal", GreaterThan)
    End If
  End Sub

  ''' <summary>
  ''' values must not be Nothing, because Count is read before anything else; an empty list returns
  ''' without creating a criterion. Members are strings and get none of the numeric checks the
  ''' Equals setter applies.
  ''' </summary>
  Public Sub SetWhere_Scale_Batch_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Scale_Batch_ID"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Takes no input and so adds a criterion on every call. String.Empty fills the value slot, and
  ''' the "Decimal" label matches the other Scale_Batch_ID setters.
  ''' </summary>
  Public Sub SetWhere_Scale_Batch_ID_IsNull()
    m_DataQuery.AddCriteria("Scale_Batch_ID", String.Empty, "Decimal", IsNull)
  End Sub

  Public Sub SetWhere_Scale_Batch_ID_IsNotNull()
    m_DataQuery.AddCriteria("Scale_Batch_ID", String.Empty, "Decimal", IsNotNull)
  End Sub

  ''' <summary>
  ''' Same rule as SetWhere_Scale_Batch_ID_Equals. "12" adds Scale_Location_ID = 12, while "", "  ",
  ''' "x" or "0" add nothing, so a zero location id cannot be selected through this method.
  ''' </summary>
  Public Sub SetWhere_Scale_Location_ID_Equals(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsNumeric(value) AndAlso CType(value, Double) <> 0) Then
      m_DataQuery.AddCriteria("Scale_Location_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Zero is accepted here. Passing "0" asks for location ids greater than zero, which the Equals
  ''' setter could never express.
  ''' </summary>
  Public Sub SetWhere_Scale_Location_ID_GreaterThan(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Scale_Location_ID", value, "Decimal", GreaterThan)
    End If
  End Sub

  ''' <summary>
  ''' A Nothing list throws NullReferenceException at Count. An empty list creates no criterion.
  ''' </summary>
  Public Sub SetWhere_Scale_Location_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Scale_Location_ID"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Scale_Location_ID_IsNull()
    m_DataQuery.AddCriteria("Scale_Location_ID", String.Empty, "Decimal", IsNull)
  End Sub

  Public Sub SetWhere_Scale_Location_ID_IsNotNull()
    m_DataQuery.AddCriteria("Scale_Location_ID", String.Empty, "Decimal", IsNotNull)
  End Sub

  ''' <summary>
  ''' Conversion is two-step: the Double cast only feeds the zero test, and the Decimal cast is what
  ''' reaches the query. For "7.50" both checks pass and the Decimal parsed from "7.50" is sent.
  ''' </summary>
  Public Sub SetWhere_Scale_ID_Equals(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsNumeric(value) AndAlso CType(value, Double) <> 0) Then
      m_DataQuery.AddCriteria("Scale_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Scale_ID_GreaterThan(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Scale_ID", value, "Decimal", GreaterThan)
    End If
  End Sub

  ''' <summary>
  ''' As with the other IN_List setters, the strings are handed over as given, with no trimming,
  ''' blank filtering or numeric check.
  ''' </summary>
  Public Sub SetWhere_Scale_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Scale_ID"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' IsNull and IsNotNull setters pass no user input, so each call adds another criterion, even
  ''' when the same one was already added.
  ''' </summary>
  Public Sub SetWhere_Scale_ID_IsNull()
    m_DataQuery.AddCriteria("Scale_ID", String.Empty, "Decimal", IsNull)
  End Sub

  Public Sub SetWhere_Scale_ID_IsNotNull()
    m_DataQuery.AddCriteria("Scale_ID", String.Empty, "Decimal", IsNotNull)
  End Sub

  ''' <summary>
  ''' Text setters only check that the value is not Nothing and not whitespace. The untrimmed value
  ''' is sent, so " abc " reaches the query with its spaces. Equals passes no trailing flag, leaving
  ''' AddCriteria's default.
  ''' </summary>
  Public Sub SetWhere_IP_TX_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("IP_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the extra AddCriteria
  ''' argument. EqualsNoCase differs from Equals only by that flag.
  ''' </summary>
  Public Sub SetWhere_IP_TX_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("IP_TX", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_IP_TX_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("IP_TX", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_IP_TX_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("IP_TX", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_IP_TX_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("IP_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Maps an option code to one of the operator calls of the single-purpose setters. "C" gives
  ''' Contains, "E" or empty gives Equals without the flag, "SW" gives StartsWith, "EW" gives
  ''' EndsWith, and "ENC" gives Equals with the True flag. Any code outside these adds nothing.
  ''' </summary>
  Public Sub SetWhere_IP_TX(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("IP_TX", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("IP_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("IP_TX", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("IP_TX", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("IP_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The list is not checked for blank members, unlike the single-value IP_TX setters, which skip
  ''' whitespace-only input.
  ''' </summary>
  Public Sub SetWhere_IP_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "IP_TX"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_IP_TX_IsNull()
    m_DataQuery.AddCriteria("IP_TX", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_IP_TX_IsNotNull()
    m_DataQuery.AddCriteria("IP_TX", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' Name_TX follows the same text template as IP_TX: a null or whitespace-only value adds nothing,
  ''' and anything else is sent untrimmed.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same dispatch as SetWhere_IP_TX. For ("scale", "SW") it adds a StartsWith criterion with the
  ''' True flag, and ("", "C") adds nothing because the blank value is rejected before the option is
  ''' read.
  ''' </summary>
  Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Values are taken as given; a list holding only "" still creates a criterion, because only
  ''' Count is checked.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Name_TX"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' Date text is checked with IsDate and converted with CType; text IsDate rejects adds nothing.
  ''' This call sets no TruncDate, so the time part of the converted Date goes with it;
  ''' SetWhere_Creat_DT_DateTrunc sets that flag.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then
      m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' The two-argument form fixes TruncDateField to True, so a range built this way carries
  ''' TruncDate unless the three-argument overload is called with False.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Creat_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Chooses the criterion from the inputs. A blank start or a start that is not a date adds
  ''' nothing. Start and end both dates give a Between from start to end. A valid start with a
  ''' missing or invalid end gives Equals on the start alone. A valid end with a blank start still
  ''' adds nothing.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
      ' The bounds are not reordered. An end earlier than the start is passed into the Between
      ' criterion as given.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        QC.colname = "Creat_DT"
        QC.value = CType(StartValue, Date)
        QC.Endvalue = CType(EndValue, Date)
        ' This branch sets no DataType on the criteria, while the single-date branch below sets
        ' "DateTime".
        QC.op = Between
        QC.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        QC.colname = "Creat_DT"
        QC.value = CType(StartValue, Date)
        QC.op = GalriVik.DataqueryOps._Equals
        QC.TruncDate = TruncDateField
        QC.DataType = "DateTime"
      End If
    End If
  End Sub

  ''' <summary>
  ''' Produces exactly the settings of the single-date branch of SetWhere_Creat_DT_Range with
  ''' TruncDateField True: Equals, TruncDate True and DataType "DateTime".
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then
      Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
      QC.colname = "Creat_DT"
      QC.value = CType(value, Date)
      QC.op = GalriVik.DataqueryOps._Equals
      QC.TruncDate = True
      QC.DataType = "DateTime"
    End If
  End Sub

  ''' <summary>
  ''' Takes a Date, so no parsing or blank check happens. A Date left at Nothing still adds a
  ''' criterion, carrying the minimum Date value.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GreaterThan)
  End Sub

  Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", LessThan)
  End Sub

  ''' <summary>
  ''' Like the other null tests, this runs no check and adds a criterion on every call, with
  ''' String.Empty filling the value slot.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNull()
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", IsNull)
  End Sub

  Public Sub SetWhere_Creat_DT_IsNotNull()
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", IsNotNull)
  End Sub

  Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Example: ("adm", "C") adds Creat_BY Contains "adm" with the True flag, ("adm", "X") adds
  ''' nothing, and (Nothing, "E") adds nothing because the value test runs before the option is
  ''' examined.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The IN_List setters obtain their criteria through DataQuery.NewQueryCriteria, while the date
  ''' range and truncation setters use m_DataQuery.NewQueryCriteria.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Creat_BY"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_IsNull()
    m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Creat_BY_IsNotNull()
    m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", IsNotNull)
  End Sub

  Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then
      m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Defaults TruncDateField to True, matching the Creat_DT and Scale_Batch_DT range overloads.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Mod_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Mirrors SetWhere_Creat_DT_Range for Mod_DT. Passing False here keeps TruncDate off in both the
  ''' Between branch and the start-only branch.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        QC.colname = "Mod_DT"
        QC.value = CType(StartValue, Date)
        QC.Endvalue = CType(EndValue, Date)
        QC.op = Between
        QC.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        QC.colname = "Mod_DT"
        QC.value = CType(StartValue, Date)
        QC.op = GalriVik.DataqueryOps._Equals
        QC.TruncDate = TruncDateField
        QC.DataType = "DateTime"
      End If
    End If
  End Sub

  ''' <summary>
  ''' Equals on Mod_DT with TruncDate True; the same result as SetWhere_Mod_DT_Range with a blank
  ''' end and TruncDateField True.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then
      Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
      QC.colname = "Mod_DT"
      QC.value = CType(value, Date)
      QC.op = GalriVik.DataqueryOps._Equals
      QC.TruncDate = True
      QC.DataType = "DateTime"
    End If
  End Sub

  ''' <summary>
  ''' Calling this and SetWhere_Mod_DT_LessThan adds two separate criteria, rather than the single
  ''' Between criterion the Range setter builds, and neither one sets TruncDate.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GreaterThan)
  End Sub

  Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", LessThan)
  End Sub

  Public Sub SetWhere_Mod_DT_IsNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", IsNull)
  End Sub

  Public Sub SetWhere_Mod_DT_IsNotNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", IsNotNull)
  End Sub

  Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same option codes as the other text columns. ("x", "EW") adds Mod_BY EndsWith "x" with the
  ''' True flag.
  ''' </summary>
  Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Mod_BY"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_IsNull()
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Mod_BY_IsNotNull()
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' No check restricts Activ_YN to any set of codes; any non-blank text is passed on unchanged.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Whitespace-only values such as " " count as blank and are skipped before the option code is
  ''' examined, so no option can produce a criterion for them.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' An empty list is skipped. A Nothing list fails at Count before any criterion exists.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Activ_YN"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_IsNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Activ_YN_IsNotNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' Log_TX gets the full text template, including EndsWith and case-flagged Equals, with the same
  ''' blank-input rule.
  ''' </summary>
  Public Sub SetWhere_Log_TX_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Log_TX_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Log_TX", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Log_TX_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Log_TX", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Log_TX_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Log_TX", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Log_TX_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Dispatch is tested in order C, E or empty, SW, EW, ENC. The first match wins, and at most one
  ''' criterion is added per call.
  ''' </summary>
  Public Sub SetWhere_Log_TX(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Log_TX", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Log_TX", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Log_TX", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Log_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Log_TX"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Log_TX_IsNull()
    m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Log_TX_IsNotNull()
    m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' Filters on a single status code. For the OPEN-or-ERROR pair,
  ''' SetWhere_Ref_Batch_Status_CD_ErrorOrOpen builds a parenthesised Or group, or both codes can be
  ''' passed to SetWhere_Ref_Batch_Status_CD_IN_List.
  ''' </summary>
  Public Sub SetWhere_Ref_Batch_Status_CD_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Ref_Batch_Status_CD_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Ref_Batch_Status_CD_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Ref_Batch_Status_CD_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Ref_Batch_Status_CD_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  Public Sub SetWhere_Ref_Batch_Status_CD(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Passing "OPEN" and "ERROR" here selects on the same two codes as ErrorOrOpen, using one
  ''' criterion with no parenthesis flags.
  ''' </summary>
  Public Sub SetWhere_Ref_Batch_Status_CD_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Ref_Batch_Status_CD"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Ref_Batch_Status_CD_IsNull()
    m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Ref_Batch_Status_CD_IsNotNull()
    m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' Scale_Batch_DT follows the Creat_DT date template: IsDate gate, CType conversion, and
  ''' "DateTime" as the type label.
  ''' </summary>
  Public Sub SetWhere_Scale_Batch_DT_Equals(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then
      m_DataQuery.AddCriteria("Scale_Batch_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Scale_Batch_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Scale_Batch_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' With both dates valid this builds a Between criterion on Scale_Batch_DT. With only the start
  ''' valid it falls back to Equals on that start, so a caller who meant a range silently gets a
  ''' single-date filter when the end does not parse.
  ''' </summary>
  Public Sub SetWhere_Scale_Batch_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
    If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        QC.colname = "Scale_Batch_DT"
        QC.value = CType(StartValue, Date)
        QC.Endvalue = CType(EndValue, Date)
        QC.op = Between
        QC.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        QC.colname = "Scale_Batch_DT"
        QC.value = CType(StartValue, Date)
        QC.op = GalriVik.DataqueryOps._Equals
        QC.TruncDate = TruncDateField
        QC.DataType = "DateTime"
      End If
    End If
  End Sub

  ''' <summary>
  ''' Matches on the batch day with TruncDate True, whatever time the value string includes.
  ''' </summary>
  Public Sub SetWhere_Scale_Batch_DT_DateTrunc(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then
      Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
      QC.colname = "Scale_Batch_DT"
      QC.value = CType(value, Date)
      QC.op = GalriVik.DataqueryOps._Equals
      QC.TruncDate = True
      QC.DataType = "DateTime"
    End If
  End Sub

  ''' <summary>
  ''' An unassigned Date argument is not distinguished from a real one; the criterion is added with
  ''' the minimum Date value.
  ''' </summary>
  Public Sub SetWhere_Scale_Batch_DT_GreaterThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Scale_Batch_DT", value, "DateTime", GreaterThan)
  End Sub

  Public Sub SetWhere_Scale_Batch_DT_LessThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Scale_Batch_DT", value, "DateTime", LessThan)
  End Sub

  Public Sub SetWhere_Scale_Batch_DT_IsNull()
    m_DataQuery.AddCriteria("Scale_Batch_DT", String.Empty, "DateTime", IsNull)
  End Sub

  Public Sub SetWhere_Scale_Batch_DT_IsNotNull()
    m_DataQuery.AddCriteria("Scale_Batch_DT", String.Empty, "DateTime", IsNotNull)
  End Sub

  ''' <summary>
  ''' Location_Value_TX uses the text template: Nothing or whitespace is skipped, and Equals sends
  ''' the value untrimmed without the extra flag.
  ''' </summary>
  Public Sub SetWhere_Location_Value_TX_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Location_Value_TX_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Value_TX", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Location_Value_TX_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Value_TX", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Location_Value_TX_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Value_TX", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Location_Value_TX_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Example: (" a ", "E") passes the blank test because Trim leaves "a", then sends " a " with its
  ''' spaces to the Equals criterion.
  ''' </summary>
  Public Sub SetWhere_Location_Value_TX(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Location_Value_TX", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Location_Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Location_Value_TX", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Location_Value_TX", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Location_Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The caller's list object is the one placed on StaticInValues.
  ''' </summary>
  Public Sub SetWhere_Location_Value_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Location_Value_TX"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Location_Value_TX_IsNull()
    m_DataQuery.AddCriteria("Location_Value_TX", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Location_Value_TX_IsNotNull()
    m_DataQuery.AddCriteria("Location_Value_TX", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' Type_CD gets the full text template even though it is a code column; any non-blank text,
  ''' including partial codes for Contains, is accepted.
  ''' </summary>
  Public Sub SetWhere_Type_CD_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Type_CD_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Type_CD", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Type_CD_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Type_CD", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Type_CD_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Type_CD", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Type_CD_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' An option code of "ENC" is the only way to reach Equals with the True flag through this
  ''' dispatcher.
  ''' </summary>
  Public Sub SetWhere_Type_CD(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Type_CD", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Type_CD", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Type_CD", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Type_CD_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Type_CD"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Type_CD_IsNull()
    m_DataQuery.AddCriteria("Type_CD", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Type_CD_IsNotNull()
    m_DataQuery.AddCriteria("Type_CD", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' Store_ID uses the numeric template. For "15" the Double test sees 15 and the Decimal 15 is
  ''' sent; "0" is dropped, so store zero cannot be selected by equality.
  ''' </summary>
  Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsNumeric(value) AndAlso CType(value, Double) <> 0) Then
      m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' No zero test here; "0" adds Store_ID greater than zero, with the string value sent as is.
  ''' </summary>
  Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
    If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) AndAlso (IsNumeric(value)) Then
      m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GreaterThan)
    End If
  End Sub

  ''' <summary>
  ''' No numeric check on members; the strings reach StaticInValues unchanged.
  ''' </summary>
  Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Store_ID"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Store_ID_IsNull()
    m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", IsNull)
  End Sub

  Public Sub SetWhere_Store_ID_IsNotNull()
    m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", IsNotNull)
  End Sub

  ''' <summary>
  ''' Path text is passed exactly as given. Surrounding spaces are kept, since Trim is used only for
  ''' the blank test.
  ''' </summary>
  Public Sub SetWhere_Path_TX_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Path_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Path_TX_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Path_TX", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Path_TX_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Path_TX", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Path_TX_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Path_TX", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Path_TX_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Path_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' A value accepted by the blank test goes to exactly one criterion, chosen by the option; an
  ''' unrecognised option leaves the query untouched.
  ''' </summary>
  Public Sub SetWhere_Path_TX(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Path_TX", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Path_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Path_TX", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Path_TX", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Path_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Path_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Path_TX"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Path_TX_IsNull()
    m_DataQuery.AddCriteria("Path_TX", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Path_TX_IsNotNull()
    m_DataQuery.AddCriteria("Path_TX", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' Price_Change_CD follows the same text template as the other code columns, with no restriction
  ''' on which codes are accepted.
  ''' </summary>
  Public Sub SetWhere_Price_Change_CD_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Price_Change_CD", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Price_Change_CD_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Price_Change_CD", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Price_Change_CD_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Price_Change_CD", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Price_Change_CD_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Price_Change_CD", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Price_Change_CD_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Price_Change_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same dispatch as the other text columns. For ("P", "C") it adds Contains "P" with the True
  ''' flag; for ("P", Nothing) it adds Equals without the flag.
  ''' </summary>
  Public Sub SetWhere_Price_Change_CD(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Price_Change_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Count is read directly, so values must be a list instance. An empty list is a no-op.
  ''' </summary>
  Public Sub SetWhere_Price_Change_CD_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Price_Change_CD"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Price_Change_CD_IsNull()
    m_DataQuery.AddCriteria("Price_Change_CD", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Price_Change_CD_IsNotNull()
    m_DataQuery.AddCriteria("Price_Change_CD", String.Empty, "String", IsNotNull)
  End Sub

  ''' <summary>
  ''' Location_Name_TX is the last column with the text template; Equals passes no extra flag, while
  ''' the EqualsNoCase variant below passes True.
  ''' </summary>
  Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Examples: ("north", "SW") adds StartsWith with the True flag, ("north", "ENC") adds Equals
  ''' with the True flag, and ("north", "sw") adds nothing unless = matches it to "SW".
  ''' </summary>
  Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
    If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", Contains, True)
      ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", EndsWith, True)
      ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Blank entries in the list are not removed. Only a list with no members is skipped.
  ''' </summary>
  Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim q As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Location_Name_TX"
      q.op = GalriVik.DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' IsNull and IsNotNull on Location_Name_TX use the "String" label and, like every null test
  ''' here, add a criterion on every call.
  ''' </summary>
  Public Sub SetWhere_Location_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", IsNull)
  End Sub

  Public Sub SetWhere_Location_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", IsNotNull)
  End Sub

End Class
