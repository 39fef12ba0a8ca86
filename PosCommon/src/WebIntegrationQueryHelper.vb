Option Explicit On
Option Strict On

Imports GalriVik

''' <summary>
''' Filter builder for the web integration settings table. Every public method here is a SetWhere_
''' call that adds at most one criterion, through m_DataQuery or MyBase.DataQuery. Text, numeric and
''' date input all arrive as String and are checked here. Blank or invalid input is dropped without
''' raising, except a null list, which throws.
''' </summary>
Public Class WebIntegrationQueryHelper
  Inherits BaseQueryHelper

  ''' <summary>
  ''' Equality on the numeric key. The text is checked before conversion, so null, blank or
  ''' non-numeric input adds no criterion instead of raising.
  ''' </summary>
  Public Sub SetWhere_Web_Integration_ID_Equals(value As String)
    ' Zero means "no filter" here. "0", "0.0" and "-0" all fail CDbl(value) <> 0 and add nothing,
    ' so this method cannot select ID 0. "12" adds Web_Integration_ID = 12 as a Decimal. A numeric
    ' string beyond Decimal's range, such as "1E30", passes IsNumeric and CDbl but makes CDec
    ' throw OverflowException.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso
      IsNumeric(value) AndAlso CDbl(value) <> 0 Then
        ' CDec runs only after all four guards have passed, so input that is blank or non-numeric
        ' never reaches a conversion. "12.5" passes IsNumeric, CDbl gives 12.5, which is not zero,
        ' and CDec gives 12.5D. Fractional keys are therefore accepted, not rejected. IsNumeric
        ' and CDbl read the text with the current culture, so a decimal separator that is valid on
        ' one machine can fail IsNumeric on another, and then nothing is added.
        m_DataQuery.AddCriteria("Web_Integration_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Unlike the Equals filter, zero is accepted here, so "0" gives Web_Integration_ID &gt; 0. The
  ''' text goes on unconverted with the "Decimal" type name, and only IsNumeric has been checked.
  ''' </summary>
  Public Sub SetWhere_Web_Integration_ID_GreaterThan(value As String)
    ' The guard is the Equals guard without its zero test. A null value stops at IsNot Nothing, "
    ' " stops at the Trim test, and "abc" stops at IsNumeric. "-5" passes every test and reaches
    ' AddCriteria as the text "-5". AndAlso short-circuits, so IsNumeric never sees a null.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso
      IsNumeric(value) Then
      ' The caller's text goes on exactly as typed, including any surrounding spaces, because no
      ' CDec or Trim is applied on this path. For "7" the criterion gets the String "7" with the
      ' "Decimal" type name, where the Equals filter would give the Decimal 7D.
      m_DataQuery.AddCriteria("Web_Integration_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub

  ''' <summary>
  ''' Entries in values go through unchanged, so duplicates, blank strings and non-numeric text are
  ''' all kept. Nothing here limits the length of the list.
  ''' </summary>
  Public Sub SetWhere_Web_Integration_ID_IN_List(values As List(Of String))
    ' An empty list adds nothing. A null list throws NullReferenceException at Count, because
    ' there is no null check before it.
    If values.Count > 0 Then
      ' Built through NewQueryCriteria and filled in field by field. The list goes in
      ' StaticInValues, and its entries are not checked or converted here.
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      ' Only the column name, the operator and the list are set on the new criterion. Value,
      ' Endvalue and DataType keep whatever NewQueryCriteria gave them.
      DQCrit.colname = "Web_Integration_ID"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Takes no input and always adds the criterion. String.Empty fills the value parameter that
  ''' AddCriteria requires.
  ''' </summary>
  Public Sub SetWhere_Web_Integration_ID_IsNull()
    ' The IsNull and IsNotNull pair for this column can both be called on one helper. Each call
    ' adds its own criterion, and nothing here detects that the two contradict each other.
    m_DataQuery.AddCriteria("Web_Integration_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Web_Integration_ID_IsNotNull()
    m_DataQuery.AddCriteria("Web_Integration_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Exact match. Here AddCriteria's fifth argument is left off, unlike every other string operator
  ''' in this class.
  ''' </summary>
  Public Sub SetWhere_API_Key_TX_Equals(value As String)
    ' Whitespace-only input counts as absent and adds no criterion. Non-blank input is passed
    ' untrimmed, so " abc " is matched with its spaces.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as AddCriteria's fifth argument.
  ''' Only the plain Equals omits it.
  ''' </summary>
  Public Sub SetWhere_API_Key_TX_Contains(value As String)
    ' Whitespace-only input such as "   " counts as no filter, not as a search for spaces. This
    ' method therefore cannot look for values that contain only blanks. Any text with at least one
    ' visible character is searched for with its spaces intact.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' StartsWith and EndsWith hand AddCriteria the same value and the same True flag for the same
  ''' input. Only the DataqueryOps member tells the two apart.
  ''' </summary>
  Public Sub SetWhere_API_Key_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_API_Key_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Same operator as SetWhere_API_Key_TX_Equals; the True fifth argument is the only difference.
  ''' </summary>
  Public Sub SetWhere_API_Key_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Single entry point that picks the operator from a code: "C" is contains, "E" or empty is
  ''' equals, "SW" is starts with, "EW" is ends with, and "ENC" is the flagged equals. With the
  ''' default binary comparison the codes must match exactly, so "c" or "SW " hits no branch and
  ''' adds nothing.
  ''' </summary>
  Public Sub SetWhere_API_Key_TX(value As String, QueryOption As String)
    ' For value "key1" with QueryOption "SW", the "C" test fails and the "E"-or-empty test fails,
    ' so the StartsWith branch adds one criterion. With QueryOption "X", every ElseIf fails and
    ' the method returns having added nothing, with no error.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      ' The value check runs first, so a blank value adds nothing whatever QueryOption says.
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        ' Code "E" gives the same call as SetWhere_API_Key_TX_Equals, with no fifth argument, so
        ' it matches the plain Equals method and not the flagged "ENC" form.
        m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("API_Key_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same empty and null list behaviour as the Web_Integration_ID list: empty adds nothing, null
  ''' throws at Count.
  ''' </summary>
  Public Sub SetWhere_API_Key_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      ' NewQueryCriteria is reached only inside the Count test. An empty list therefore never
      ' creates a criterion object.
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "API_Key_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Every call adds a criterion. Calling it twice adds two identical IsNull criteria, because
  ''' nothing here checks for duplicates.
  ''' </summary>
  Public Sub SetWhere_API_Key_TX_IsNull()
    m_DataQuery.AddCriteria("API_Key_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_API_Key_TX_IsNotNull()
    m_DataQuery.AddCriteria("API_Key_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Case is left as the caller wrote it. No ToUpper or ToLower is applied before the value reaches
  ''' AddCriteria, so "a" and "A" are passed as different strings.
  ''' </summary>
  Public Sub SetWhere_Web_Type_CD_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Web_Type_CD_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Type_CD_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Type_CD_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Type_CD_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX. An unknown code adds nothing, and a null code
  ''' acts as "E".
  ''' </summary>
  Public Sub SetWhere_Web_Type_CD(value As String, QueryOption As String)
    ' For value "X" with QueryOption "ENC", the "C", "E"-or-empty, "SW" and "EW" tests all fail,
    ' and the last branch adds the flagged equals. The same value with "enc" adds nothing, because
    ' the codes are compared with the default binary comparison.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' List entries are codes exactly as given. They are not trimmed or upper-cased, so " A" and "A"
  ''' stay separate entries in StaticInValues.
  ''' </summary>
  Public Sub SetWhere_Web_Type_CD_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Web_Type_CD"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Web_Type_CD_IsNull()
    m_DataQuery.AddCriteria("Web_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Web_Type_CD_IsNotNull()
    m_DataQuery.AddCriteria("Web_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' The URL is compared as plain text. Nothing normalises it, so a trailing slash, a different
  ''' scheme case or an encoded character makes it a different value from what is stored.
  ''' </summary>
  Public Sub SetWhere_URL_TX_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_URL_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_URL_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_URL_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_URL_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption dispatch as SetWhere_API_Key_TX. A blank value is checked first and adds
  ''' nothing for any code.
  ''' </summary>
  Public Sub SetWhere_URL_TX(value As String, QueryOption As String)
    ' The blank check on value comes before the QueryOption tests. A whitespace-only URL therefore
    ' adds nothing even with a valid code such as "C".
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The entries are whole URLs. The list is not split, trimmed or checked for duplicates before it
  ''' is placed in StaticInValues.
  ''' </summary>
  Public Sub SetWhere_URL_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "URL_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_URL_TX_IsNull()
    m_DataQuery.AddCriteria("URL_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_URL_TX_IsNotNull()
    m_DataQuery.AddCriteria("URL_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' The flag column is filtered as free text. "Y", "N" and any other non-blank string are all
  ''' accepted, and nothing limits the value to one character or to a set of letters.
  ''' </summary>
  Public Sub SetWhere_Use_Last_Sync_Date_YN_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Use_Last_Sync_Date_YN_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Use_Last_Sync_Date_YN_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Use_Last_Sync_Date_YN_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Use_Last_Sync_Date_YN_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as the other text columns. Contains or EndsWith on a short flag column
  ''' still goes through the string operators, with no special handling for single characters.
  ''' </summary>
  Public Sub SetWhere_Use_Last_Sync_Date_YN(value As String, QueryOption As String)
    ' With value "Y" and QueryOption "", the "C" test fails and the "E"-or-empty test succeeds.
    ' The result is an exact match on "Y" with no fifth argument, the same as calling
    ' SetWhere_Use_Last_Sync_Date_YN_Equals("Y").
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' A list such as {"Y", "N"} is stored as given. Entries are not checked against Y or N, and an
  ''' entry such as "Yes" goes through unchanged.
  ''' </summary>
  Public Sub SetWhere_Use_Last_Sync_Date_YN_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Use_Last_Sync_Date_YN"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Use_Last_Sync_Date_YN_IsNull()
    m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Use_Last_Sync_Date_YN_IsNotNull()
    m_DataQuery.AddCriteria("Use_Last_Sync_Date_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' A value of " jdoe" keeps its leading space, because the trimmed copy is used only for the
  ''' blank test. The criterion is then on " jdoe", not "jdoe".
  ''' </summary>
  Public Sub SetWhere_User_TX_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_User_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_User_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_User_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_User_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption dispatch as SetWhere_API_Key_TX; codes are matched exactly, so lower-case
  ''' codes add nothing.
  ''' </summary>
  Public Sub SetWhere_User_TX(value As String, QueryOption As String)
    ' For value "adm" with QueryOption "SW", the StartsWith branch adds a criterion on "adm" with
    ' the True flag. With QueryOption "sw", nothing is added and no error is raised.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("User_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Any non-empty list creates the criterion, even if every entry is an empty string. Only the
  ''' list's Count is tested, not its contents.
  ''' </summary>
  Public Sub SetWhere_User_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "User_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_User_TX_IsNull()
    m_DataQuery.AddCriteria("User_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_User_TX_IsNotNull()
    m_DataQuery.AddCriteria("User_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' The size is stored and compared as text, so "100" does not equal "0100" or "100 ". Numeric
  ''' ordering is not available through these methods.
  ''' </summary>
  Public Sub SetWhere_Web_Image_Max_Size_TX_Equals(value As String)
    ' There is no IsNumeric guard here, unlike the ID columns. "large" is accepted as readily as
    ' "100", and both are sent with the "String" type name.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Max_Size_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Max_Size_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Max_Size_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Max_Size_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX. Because the column is text, "SW" with "10" also
  ''' matches "100".
  ''' </summary>
  Public Sub SetWhere_Web_Image_Max_Size_TX(value As String, QueryOption As String)
    ' The operator codes apply to the text, not to a number. With "EW" and value "00", the
    ' EndsWith operator receives "00", which both "100" and "200" end with.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Entries such as "100" and "100.0" stay distinct strings. Nothing converts them to numbers
  ''' before they go into StaticInValues.
  ''' </summary>
  Public Sub SetWhere_Web_Image_Max_Size_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Web_Image_Max_Size_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Max_Size_TX_IsNull()
    m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Web_Image_Max_Size_TX_IsNotNull()
    m_DataQuery.AddCriteria("Web_Image_Max_Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' The path is passed untrimmed and unnormalised. Forward and back slashes, a trailing separator
  ''' and letter case all stay as the caller supplied them.
  ''' </summary>
  Public Sub SetWhere_Web_Image_Storage_Path_TX_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Storage_Path_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Storage_Path_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Storage_Path_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Storage_Path_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption dispatch as SetWhere_API_Key_TX. Path separators and spaces in value are
  ''' passed through as given.
  ''' </summary>
  Public Sub SetWhere_Web_Image_Storage_Path_TX(value As String, QueryOption As String)
    ' For a value ending in a folder name with QueryOption "EW", the EndsWith branch adds the
    ' criterion with the True flag. An unrecognised code such as "P" adds nothing.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Each entry must be a complete path string. No prefix or folder logic is applied to the list.
  ''' </summary>
  Public Sub SetWhere_Web_Image_Storage_Path_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Web_Image_Storage_Path_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Web_Image_Storage_Path_TX_IsNull()
    m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Web_Image_Storage_Path_TX_IsNotNull()
    m_DataQuery.AddCriteria("Web_Image_Storage_Path_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' A prefix value is matched as a whole string here. To find stored prefixes that begin with some
  ''' text, use the StartsWith method or the "SW" code.
  ''' </summary>
  Public Sub SetWhere_Web_Order_Prefix_TX_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Web_Order_Prefix_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Order_Prefix_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Order_Prefix_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Order_Prefix_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX; an unknown code adds no criterion.
  ''' </summary>
  Public Sub SetWhere_Web_Order_Prefix_TX(value As String, QueryOption As String)
    ' For value "WEB" with QueryOption "C", the first branch adds a Contains criterion with the
    ' True flag. With QueryOption Nothing, it falls to the "E" branch and adds an exact match on
    ' "WEB".
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Order_Prefix_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Only Count is tested. A list holding a single empty string still creates an InQuery criterion
  ''' on Web_Order_Prefix_TX.
  ''' </summary>
  Public Sub SetWhere_Web_Order_Prefix_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Web_Order_Prefix_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Web_Order_Prefix_TX_IsNull()
    m_DataQuery.AddCriteria("Web_Order_Prefix_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Web_Order_Prefix_TX_IsNotNull()
    m_DataQuery.AddCriteria("Web_Order_Prefix_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  Public Sub SetWhere_Web_Store_ID_Equals(value As String)
    ' Same zero rule as Web_Integration_ID: "0" adds nothing, and a value beyond Decimal's range
    ' throws at CDec.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso
      IsNumeric(value) AndAlso CDbl(value) <> 0 Then
        ' For "7", every guard passes and the criterion holds 7D. For "abc", IsNumeric is False,
        ' so AndAlso stops before CDbl, and no InvalidCastException can be raised from the
        ' conversion.
        m_DataQuery.AddCriteria("Web_Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Zero is accepted here, so "0" filters Web_Store_ID &gt; 0.
  ''' </summary>
  Public Sub SetWhere_Web_Store_ID_GreaterThan(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso
      IsNumeric(value) Then
      ' Because zero is allowed here, "-1" adds Web_Store_ID > "-1", and 0 is greater than -1.
      ' This makes rows with a zero store id reachable, which the Equals filter cannot select.
      m_DataQuery.AddCriteria("Web_Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub

  ''' <summary>
  ''' Empty list adds nothing; null throws at Count. Entries stay strings even though the column is
  ''' numeric.
  ''' </summary>
  Public Sub SetWhere_Web_Store_ID_IN_List(values As List(Of String))
    ' The entries are strings, and the criterion sets no DataType. Any numeric handling of "5"
    ' versus "05" is not done here.
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Web_Store_ID"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Web_Store_ID_IsNull()
    m_DataQuery.AddCriteria("Web_Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Web_Store_ID_IsNotNull()
    m_DataQuery.AddCriteria("Web_Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Input such as a mapping string is matched whole. No parsing of the stored text happens, so the
  ''' value must match the complete column text.
  ''' </summary>
  Public Sub SetWhere_Web_Store_Status_Map_TX_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Web_Store_Status_Map_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Store_Status_Map_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Store_Status_Map_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Web_Store_Status_Map_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX. A null code behaves as "E".
  ''' </summary>
  Public Sub SetWhere_Web_Store_Status_Map_TX(value As String, QueryOption As String)
    ' Trace: value "shipped" with QueryOption "EW" fails "C", "E"-or-empty and "SW", then adds an
    ' EndsWith criterion with the True flag. With a whitespace-only value, the dispatch is never
    ' entered.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Empty lists add nothing, and a null list throws at Count. Entries are not split or trimmed.
  ''' </summary>
  Public Sub SetWhere_Web_Store_Status_Map_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Web_Store_Status_Map_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Web_Store_Status_Map_TX_IsNull()
    m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Web_Store_Status_Map_TX_IsNotNull()
    m_DataQuery.AddCriteria("Web_Store_Status_Map_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' The export path is treated like the storage path. It is untrimmed and not normalised, and it
  ''' is compared as a String.
  ''' </summary>
  Public Sub SetWhere_Sync_File_Export_Path_TX_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Sync_File_Export_Path_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Sync_File_Export_Path_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Sync_File_Export_Path_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Sync_File_Export_Path_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption dispatch as SetWhere_API_Key_TX. Value is passed untrimmed, as with the other
  ''' text filters.
  ''' </summary>
  Public Sub SetWhere_Sync_File_Export_Path_TX(value As String, QueryOption As String)
    ' For value "export" with QueryOption "C", a Contains criterion is added with the True flag.
    ' For QueryOption "E" or "", an exact match is added with no fifth argument.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Entries are whole paths, passed as given. Only an empty list is skipped; a null list throws at
  ''' Count.
  ''' </summary>
  Public Sub SetWhere_Sync_File_Export_Path_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Sync_File_Export_Path_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Sync_File_Export_Path_TX_IsNull()
    m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Sync_File_Export_Path_TX_IsNotNull()
    m_DataQuery.AddCriteria("Sync_File_Export_Path_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Any non-blank text is accepted as the flag. "Y", "y" and "Yes" go through as three different
  ''' values, with no case or length rule applied.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX; an unknown code adds nothing.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
    ' For value "N" with QueryOption "E", an exact match on "N" is added without the fifth
    ' argument. With "ENC", the same operator is used with the True flag.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Empty list adds nothing; null throws at Count.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Activ_YN"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Activ_YN_IsNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Activ_YN_IsNotNull()
    m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' The null and blank checks run first, so IsDate is never called on Nothing here.
  ''' Whitespace-only text adds nothing.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      ' Unparseable text is skipped without error. CDate parses with the current culture, so the
      ' same text can give a different date on a machine with other regional settings.
      If IsDate(value) Then
        ' This call passes no truncation setting, unlike DateTrunc and Range. Any time of day in
        ' the text stays in the value handed to AddCriteria.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The two-argument form always truncates, passing True for TruncDateField.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
    ' Callers that omit TruncDateField get True. SetWhere_Creat_DT_Range(a, b) and
    ' SetWhere_Creat_DT_Range(a, b, True) therefore add the same criterion.
    SetWhere_Creat_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' TruncDateField is passed through to the criterion in both branches.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    ' Only StartValue gates the filter, so a blank start adds nothing even when EndValue is a
    ' valid date.
    If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
      ' Both ends must parse to get Between. IsDate returns False for a null or unparseable
      ' EndValue, which sends the call to the single-date branch below.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        ' Both CDate calls run only after both IsDate checks have passed, so neither conversion
        ' can fail on unparseable text. A start later than the end is neither swapped nor
        ' rejected; the two values go in as given.
        Dim DQCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DQCrit.colname = "Creat_DT"
        DQCrit.value = CDate(StartValue)
        DQCrit.Endvalue = CDate(EndValue)
        DQCrit.op = DataqueryOps.Between
        DQCrit.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim DQCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DQCrit.colname = "Creat_DT"
        DQCrit.value = CDate(StartValue)
        DQCrit.op = DataqueryOps._Equals
        DQCrit.TruncDate = TruncDateField
        DQCrit.DataType = "DateTime"
      End If
    End If
  End Sub

  ''' <summary>
  ''' Equality on the start date with truncation forced on, the same criterion the Range overload
  ''' builds when only the start parses and TruncDateField is True.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
    ' The blank check comes before IsDate, so null and whitespace-only input return without adding
    ' a criterion. Unparseable text is skipped by the IsDate test that follows.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If IsDate(value) Then
        Dim DQCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DQCrit.colname = "Creat_DT"
        DQCrit.value = CDate(value)
        DQCrit.op = DataqueryOps._Equals
        ' Forced on, regardless of any caller setting.
        DQCrit.TruncDate = True
        DQCrit.DataType = "DateTime"
      End If
    End If
  End Sub

  ''' <summary>
  ''' No check is made on value, so every call adds the criterion. Passing Nothing gives
  ''' DateTime.MinValue, which is still used as the bound.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(value As System.DateTime)
    ' GreaterThan and LessThan called together add two separate criteria. Range with two parseable
    ' dates adds a single Between criterion instead.
    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' No check is made on value, so every call adds the criterion, including DateTime.MinValue.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_LessThan(value As System.DateTime)
    ' Like GreaterThan, this passes the DateTime straight through, with no truncation setting, so
    ' any time part of value is kept.
    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
  End Sub

  ''' <summary>
  ''' Unlike the Equals and Range forms, this takes no input and always adds a criterion.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNull()
    ' String.Empty fills AddCriteria's value parameter even though the type name is "DateTime". No
    ' date conversion is attempted on this path.
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Creat_DT_IsNotNull()
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Creator text is matched whole and untrimmed. " admin" and "admin" are different values here.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX; a blank value adds nothing for any code.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
    ' For value "adm" with QueryOption "C", a Contains criterion with the True flag is added. With
    ' an unrecognised code, the method returns with nothing added.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Entries are taken as given, including duplicates. Only an empty list is skipped.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Creat_BY"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Creat_BY_IsNull()
    m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Creat_BY_IsNotNull()
    m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Unparseable text adds nothing. CDate uses the current culture, as in SetWhere_Creat_DT_Equals.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Equals(value As String)
    ' Null and whitespace-only text stop at the first test, before IsDate is reached.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If IsDate(value) Then
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Two-argument form, always passing True for TruncDateField.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
    ' Same forwarding as the Creat_DT overload. Omitting TruncDateField is the same as passing
    ' True.
    SetWhere_Mod_DT_Range(StartValue, EndValue, True)
  End Sub

  Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
    ' As with Creat_DT, only StartValue gates the filter: a blank start adds nothing even with a
    ' valid end.
    If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
      ' Between only when both ends parse; otherwise the single-date branch below applies.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        Dim DQCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DQCrit.colname = "Mod_DT"
        ' Both IsDate checks have already passed, so these CDate calls cannot fail on bad text.
        ' Start and end keep the order the caller gave.
        DQCrit.value = CDate(StartValue)
        DQCrit.Endvalue = CDate(EndValue)
        DQCrit.op = DataqueryOps.Between
        DQCrit.TruncDate = TruncDateField
      ElseIf IsDate(StartValue) Then
        Dim DQCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DQCrit.colname = "Mod_DT"
        DQCrit.value = CDate(StartValue)
        DQCrit.op = DataqueryOps._Equals
        DQCrit.TruncDate = TruncDateField
        DQCrit.DataType = "DateTime"
      End If
    End If
  End Sub

  ''' <summary>
  ''' Always truncates, matching the Range overload when only the start parses and TruncDateField is
  ''' True.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
    ' Whitespace-only and null input return first. Unparseable text is then dropped by IsDate,
    ' with no error raised.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If IsDate(value) Then
        Dim DQCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DQCrit.colname = "Mod_DT"
        DQCrit.value = CDate(value)
        DQCrit.op = DataqueryOps._Equals
        DQCrit.TruncDate = True
        DQCrit.DataType = "DateTime"
      End If
    End If
  End Sub

  ''' <summary>
  ''' Unchecked DateTime, so every call adds the criterion; Nothing becomes DateTime.MinValue.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(value As System.DateTime)
    ' Every call adds a criterion. To leave the lower bound off, the caller must not call this
    ' method at all, because no sentinel value is skipped.
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Like GreaterThan, the DateTime goes through unchecked. Nothing compares this bound with a
  ''' GreaterThan bound set on the same helper.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_LessThan(value As System.DateTime)
    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
  End Sub

  ''' <summary>
  ''' Takes no input and always adds the criterion.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_IsNull()
    ' Every call adds the criterion. No input is read, so there is nothing to validate.
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Mod_DT_IsNotNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Modifier text is matched whole and untrimmed, and case is left as given.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX. A null code acts as "E".
  ''' </summary>
  Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
    ' For value "ops" with QueryOption "SW", a StartsWith criterion with the True flag is added. A
    ' whitespace-only value adds nothing, whatever the code.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Empty list adds nothing; null throws at Count.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
    ' Only Count is tested, so a list of blank strings still creates the InQuery criterion.
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Mod_BY"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Mod_BY_IsNull()
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Mod_BY_IsNotNull()
    m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' The stored statuses are matched as one string. An exact match needs the complete column text,
  ''' including any separators it holds.
  ''' </summary>
  Public Sub SetWhere_Download_Order_Statuses_TX_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Download_Order_Statuses_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Download_Order_Statuses_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Download_Order_Statuses_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Download_Order_Statuses_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX. "C" matches the value as a substring of the
  ''' whole stored text, not as one list item.
  ''' </summary>
  Public Sub SetWhere_Download_Order_Statuses_TX(value As String, QueryOption As String)
    ' For value "paid" with QueryOption "C", a Contains criterion is added on the whole column
    ' text. With "E", the exact match succeeds only if the column holds exactly "paid".
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Download_Order_Statuses_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Each entry is a whole value. The list is not split on separators or joined before it goes into
  ''' StaticInValues.
  ''' </summary>
  Public Sub SetWhere_Download_Order_Statuses_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Download_Order_Statuses_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Download_Order_Statuses_TX_IsNull()
    m_DataQuery.AddCriteria("Download_Order_Statuses_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Download_Order_Statuses_TX_IsNotNull()
    m_DataQuery.AddCriteria("Download_Order_Statuses_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' The name is matched whole, untrimmed and with its case as given.
  ''' </summary>
  Public Sub SetWhere_Integration_Name_TX_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Integration_Name_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Integration_Name_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Integration_Name_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Integration_Name_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption dispatch as SetWhere_API_Key_TX; an unknown code adds nothing.
  ''' </summary>
  Public Sub SetWhere_Integration_Name_TX(value As String, QueryOption As String)
    ' For value "Main" with QueryOption "ENC", the last branch adds the flagged equals. With "E"
    ' or "", the plain equals without the fifth argument is added.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Integration_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Empty lists add nothing, and a null list throws at Count. Entries are not trimmed.
  ''' </summary>
  Public Sub SetWhere_Integration_Name_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Integration_Name_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Integration_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Integration_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Integration_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Integration_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' As with the other _YN columns, any non-blank string is accepted. The value is not restricted
  ''' to Y or N.
  ''' </summary>
  Public Sub SetWhere_Send_Product_Exp_Dates_YN_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_Send_Product_Exp_Dates_YN_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_Send_Product_Exp_Dates_YN_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Send_Product_Exp_Dates_YN_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_Send_Product_Exp_Dates_YN_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX; a blank value adds nothing for any code.
  ''' </summary>
  Public Sub SetWhere_Send_Product_Exp_Dates_YN(value As String, QueryOption As String)
    ' For value "Y" with QueryOption "EW", an EndsWith criterion with the True flag is added. An
    ' unrecognised code adds nothing.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Entries are not checked against any set of flag letters. {"Y", "maybe"} is stored as given.
  ''' </summary>
  Public Sub SetWhere_Send_Product_Exp_Dates_YN_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Send_Product_Exp_Dates_YN"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_Send_Product_Exp_Dates_YN_IsNull()
    m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Send_Product_Exp_Dates_YN_IsNotNull()
    m_DataQuery.AddCriteria("Send_Product_Exp_Dates_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' The token text is passed whole and untrimmed. A token copied with a trailing space or newline
  ''' is a different value from the stored one.
  ''' </summary>
  Public Sub SetWhere_API_Access_Token_TX_Equals(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
        m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  Public Sub SetWhere_API_Access_Token_TX_Contains(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  Public Sub SetWhere_API_Access_Token_TX_StartsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  Public Sub SetWhere_API_Access_Token_TX_EndsWith(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  Public Sub SetWhere_API_Access_Token_TX_EqualsNoCase(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same QueryOption codes as SetWhere_API_Key_TX. A null code acts as "E", and an unknown code
  ''' adds nothing.
  ''' </summary>
  Public Sub SetWhere_API_Access_Token_TX(value As String, QueryOption As String)
    ' For a token fragment with QueryOption "SW", a StartsWith criterion with the True flag is
    ' added. A whitespace-only value adds nothing.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("API_Access_Token_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Empty list adds nothing; null throws at Count.
  ''' </summary>
  Public Sub SetWhere_API_Access_Token_TX_IN_List(values As List(Of String))
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "API_Access_Token_TX"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  Public Sub SetWhere_API_Access_Token_TX_IsNull()
    m_DataQuery.AddCriteria("API_Access_Token_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_API_Access_Token_TX_IsNotNull()
    m_DataQuery.AddCriteria("API_Access_Token_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' For "3", every guard passes and Store_ID = 3D is added. For "0", CDbl gives 0, so the last
  ''' test fails and nothing is added.
  ''' </summary>
  Public Sub SetWhere_Store_ID_Equals(value As String)
    ' Same zero rule as Web_Integration_ID: "0" adds nothing, and a value beyond Decimal's range
    ' throws at CDec.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso
      IsNumeric(value) AndAlso CDbl(value) <> 0 Then
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Zero is accepted here, so "0" filters Store_ID &gt; 0. The text is passed unconverted.
  ''' </summary>
  Public Sub SetWhere_Store_ID_GreaterThan(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso
      IsNumeric(value) Then
      ' The text is passed without CDec. "3" reaches AddCriteria as the String "3" with the
      ' "Decimal" type name.
      m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub

  ''' <summary>
  ''' Empty list adds nothing; null throws at Count. Entries are not checked as numbers.
  ''' </summary>
  Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
    ' A list such as {"1", "x"} goes through unchanged. The "x" entry is not rejected here.
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "Store_ID"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' No input is taken. Each call adds an IsNull criterion on Store_ID with the "Decimal" type
  ''' name.
  ''' </summary>
  Public Sub SetWhere_Store_ID_IsNull()
    m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Store_ID_IsNotNull()
    m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub

  Public Sub SetWhere_UserID_Equals(value As String)
    ' Same zero rule as Web_Integration_ID: "0" adds nothing, and "12" adds UserID = 12 as a
    ' Decimal.
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso
      IsNumeric(value) AndAlso CDbl(value) <> 0 Then
        ' CDec runs only when value is non-blank, numeric and non-zero. "-4" passes every test and
        ' gives -4D, so negative ids are accepted.
        m_DataQuery.AddCriteria("UserID", CDec(value), "Decimal", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Zero is accepted here, unlike SetWhere_UserID_Equals, so "0" filters UserID &gt; 0.
  ''' </summary>
  Public Sub SetWhere_UserID_GreaterThan(value As String)
    If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso
      IsNumeric(value) Then
      ' The text reaches AddCriteria unconverted, so " 5" keeps its leading space.
      m_DataQuery.AddCriteria("UserID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub

  ''' <summary>
  ''' Empty list adds nothing; null throws at Count.
  ''' </summary>
  Public Sub SetWhere_UserID_IN_List(values As List(Of String))
    ' Entries are strings and are not checked as numbers. Only an empty list is skipped.
    If values.Count > 0 Then
      Dim DQCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
      DQCrit.colname = "UserID"
      DQCrit.op = DataqueryOps.InQuery
      DQCrit.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Each call adds an IsNull criterion on UserID. No input is read and nothing is skipped.
  ''' </summary>
  Public Sub SetWhere_UserID_IsNull()
    m_DataQuery.AddCriteria("UserID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub

  ''' <summary>
  ''' Counterpart of UserID_IsNull. Both can be called on one helper, and each adds its own
  ''' criterion.
  ''' </summary>
  Public Sub SetWhere_UserID_IsNotNull()
    m_DataQuery.AddCriteria("UserID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub


End Class
