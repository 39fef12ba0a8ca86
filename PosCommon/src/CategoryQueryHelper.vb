' Builds filter conditions for queries on the Category table. Each public method takes a caller
' value for one column, checks it, and records one condition on m_DataQuery; every method works
' through that one object and none returns a value or reads back what earlier calls recorded. Text
' columns take a string operand, with the operator chosen by the method or by a short option code.
' Numeric columns are checked with IsNumeric and date columns with IsDate before conversion. Blank
' or unparseable input adds no condition instead of raising an error, so an empty search field
' leaves that column unfiltered.
Imports System
Imports System.Collections.Generic
Imports System.Exception
Imports GalriVik
''' <summary>
''' The class declares no fields of its own. m_DataQuery and DataQuery are not declared here, and
''' every method reaches the query through them. The regions group the methods by column. Each
''' column gets the same family of operators, shaped by its type: text, Decimal or DateTime.
''' </summary>
Public Class CategoryQueryHelper
Inherits BaseQueryHelper

#Region "Properties"

#Region "TABLE - Category "

#Region "Category_ID"
  ''' <summary>
  ''' Adds an exact match on Category_ID only for non-blank numeric text. The string is converted to
  ''' Decimal before it is stored, so "007" is recorded as 7 with the "Decimal" type tag.
  ''' </summary>
  Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
    ' The Nothing test must come first: AndAlso short-circuits, and calling Trim on Nothing would
    ' throw. Text made only of spaces fails the IsNullOrEmpty test after trimming and adds
    ' nothing. So does "abc", which fails IsNumeric.
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        ' With late binding the string is compared numerically against 0. "0", "0.00" and " 0 "
        ' are therefore all skipped, and a zero ID never becomes an equality condition.
        If value <> 0 Then
        m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Unlike Equals, this passes the raw string instead of a Decimal and has no zero check. "0"
  ''' therefore adds a GreaterThan condition with operand "0", and the "Decimal" tag is the only
  ''' typing the operand gets here.
  ''' </summary>
  Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' Builds an IN condition from the caller's list without checking individual entries. An empty
  ''' list adds nothing. A list of Nothing throws at Count, because nothing guards it before that
  ''' call.
  ''' </summary>
  Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      ' The criteria object comes from DataQuery.NewQueryCriteria and is filled in place; no
      ' AddCriteria call follows it. StaticInValues receives the caller's list reference itself,
      ' so later edits to that list are visible through the criteria.
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Category_ID")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' IsNull needs no operand, so String.Empty fills the value slot. The "Decimal" tag is still
  ''' passed, keeping the call shape the same as the other numeric conditions.
  ''' </summary>
  Public Sub SetWhere_Category_ID_IsNull()
    m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Mirror of IsNull. It takes no input and so has no guard; every call adds the condition.
  ''' </summary>
  Public Sub SetWhere_Category_ID_IsNotNull()
    m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Name_TX"
  ''' <summary>
  ''' Exact match on Name_TX through the four-argument AddCriteria form. The blank check trims, but
  ''' the original value is passed on: " Soda " is sent with its spaces, while "   " adds nothing.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Substring match. Like the other pattern operators here, it passes True as the fifth
  ''' AddCriteria argument.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Prefix match on Name_TX. Only the guard and the operator differ from Contains; the True flag
  ''' is the same.
  ''' </summary>
  Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Suffix match on Name_TX. It uses the same trimmed-blank guard, so a value of tabs or spaces is
  ''' ignored.
  ''' </summary>
  Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Uses the same _Equals operator as SetWhere_Name_TX_Equals. The only difference is the extra
  ''' True argument, which is what the NoCase name rests on.
  ''' </summary>
  Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Picks the operator from a short code: "C" contains, "E" or empty exact, "SW" starts-with, "EW"
  ''' ends-with, and "ENC" exact with the True flag. Any other code, such as lower-case "c" under
  ''' Option Compare Binary, adds no condition.
  ''' </summary>
  Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          ' Visual Basic string comparison treats Nothing as equal to String.Empty. A QueryOption
          ' of Nothing therefore skips this test and lands in the exact-match branch below.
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
          End If
      End If
  End Sub
  ''' <summary>
  ''' Same shape as the Category_ID list filter, but for text. The entries go into StaticInValues
  ''' exactly as given, with no trimming and no removal of blanks or duplicates.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Name_TX")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Adds a null test on Name_TX, with String.Empty as the placeholder operand and the "String"
  ''' type tag.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Unconditional: each call adds one not-null condition on Name_TX.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Dept_ID"
  ''' <summary>
  ''' Numeric exact match on Dept_ID. "12.50" passes IsNumeric and is stored as 12.5 after CType to
  ''' Decimal.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        ' The zero skip also catches "-0". Negative values such as "-3" compare as unequal to zero
        ' and are passed through.
        If value <> 0 Then
        m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Passes the checked string unconverted, so " 5" keeps its leading space in the operand. Zero is
  ''' allowed here, unlike in Equals.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' List values are strings even though Dept_ID is tagged Decimal elsewhere. No entry is run
  ''' through IsNumeric, and nothing here sets a data type on the criteria.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      ' The criteria is created and configured in place, as in the other list filters; this method
      ' makes no AddCriteria call.
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Dept_ID")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Dept_ID. The method takes no input, so every call adds the condition.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_IsNull()
    m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null counterpart of the Dept_ID null test, with the same empty placeholder operand.
  ''' </summary>
  Public Sub SetWhere_Dept_ID_IsNotNull()
    m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Dept_Name_TX"
  ''' <summary>
  ''' Exact match on Dept_Name_TX. The value is passed untrimmed even though the guard trims it for
  ''' the blank test.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Dept_Name_TX. For example, "Deli" is sent as the operand with the Contains
  ''' operator and the True flag.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Dept_Name_TX, guarded the same way as the other text filters.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Dept_Name_TX. Nothing happens when the value is Nothing or blank after trimming.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' The extra True argument is the only difference from SetWhere_Dept_Name_TX_Equals.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Option-code dispatcher for Dept_Name_TX. For example, ("Bak", "SW") adds a starts-with
  ''' condition, and ("Bak", "X") adds nothing because no branch matches.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          ' Codes are compared whole, so "C " with a trailing space matches no branch.
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Dept_Name_TX. The caller's list is shared by reference, not copied.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Dept_Name_TX")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Dept_Name_TX. String.Empty is only a placeholder, since IsNull takes no operand.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Dept_Name_TX; there is no input and no guard.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Ref_Item_CD"
  ''' <summary>
  ''' Ref_Item_CD is handled as text, not as a number. "00123" is therefore sent as-is, with its
  ''' leading zeros kept.
  ''' </summary>
  Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Substring match on the code: "12" would be sent with the Contains operator and True.
  ''' </summary>
  Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Prefix match on Ref_Item_CD. For example, "AB" paired with StartsWith targets codes beginning
  ''' with those characters.
  ''' </summary>
  Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Suffix match on Ref_Item_CD, with the same Nothing-then-trim guard as the sibling methods.
  ''' </summary>
  Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag. It shares the _Equals operator with SetWhere_Ref_Item_CD_Equals.
  ''' </summary>
  Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Ref_Item_CD. The value guard runs before the code is read, so a blank value
  ''' adds nothing whatever QueryOption holds.
  ''' </summary>
  Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Ref_Item_CD. Count is read without a null check, so the list must not be Nothing.
  ''' </summary>
  Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Ref_Item_CD")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Ref_Item_CD, added on every call.
  ''' </summary>
  Public Sub SetWhere_Ref_Item_CD_IsNull()
      m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Ref_Item_CD, added on every call.
  ''' </summary>
  Public Sub SetWhere_Ref_Item_CD_IsNotNull()
      m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Ref_Custom_ID"
  ''' <summary>
  ''' Numeric exact match on Ref_Custom_ID. Only non-blank, IsNumeric text that is not zero adds a
  ''' condition, converted to Decimal.
  ''' </summary>
  Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        ' "0" and "0.0" both compare as equal to zero under late binding and produce no condition.
        If value <> 0 Then
        m_DataQuery.AddCriteria("Ref_Custom_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' No zero check and no conversion: "10" is passed as text with the "Decimal" tag and the
  ''' GreaterThan operator.
  ''' </summary>
  Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Ref_Custom_ID. An empty list is a no-op; a non-empty one fills a fresh criteria
  ''' object.
  ''' </summary>
  Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Ref_Custom_ID")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Ref_Custom_ID, with the "Decimal" tag and an empty operand.
  ''' </summary>
  Public Sub SetWhere_Ref_Custom_ID_IsNull()
    m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Ref_Custom_ID.
  ''' </summary>
  Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
    m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Fract_YN"
  ''' <summary>
  ''' Fract_YN is treated as free text. Nothing limits the value to a length or a set, so "Yes"
  ''' would be passed unchanged.
  ''' </summary>
  Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Fract_YN follows the generic text template, so the operator is offered even for
  ''' this column.
  ''' </summary>
  Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Fract_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Fract_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Exact match on Fract_YN plus the True flag; otherwise identical to Equals.
  ''' </summary>
  Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Fract_YN. ("Y", "") resolves to plain equality through the "E" branch.
  ''' </summary>
  Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Fract_YN. For example, a list holding "Y" and "N" is stored by reference as
  ''' StaticInValues.
  ''' </summary>
  Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Fract_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Fract_YN.
  ''' </summary>
  Public Sub SetWhere_Fract_YN_IsNull()
      m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Fract_YN.
  ''' </summary>
  Public Sub SetWhere_Fract_YN_IsNotNull()
      m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Tax_YN"
  ''' <summary>
  ''' Exact match on Tax_YN. Lower-case "y" is sent as given; this code does no case folding.
  ''' </summary>
  Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Tax_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Tax_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Tax_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' The EqualsNoCase variant for Tax_YN differs from Equals only by the True argument.
  ''' </summary>
  Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Tax_YN. A value of " " fails the trimmed check, so even a valid code adds
  ''' nothing.
  ''' </summary>
  Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Tax_YN, built without AddCriteria and without any type tag.
  ''' </summary>
  Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Tax_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Tax_YN.
  ''' </summary>
  Public Sub SetWhere_Tax_YN_IsNull()
      m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Tax_YN.
  ''' </summary>
  Public Sub SetWhere_Tax_YN_IsNotNull()
      m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Prompt_For_Price_YN"
  ''' <summary>
  ''' Exact match on Prompt_For_Price_YN, using the untrimmed value.
  ''' </summary>
  Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Prompt_For_Price_YN.
  ''' </summary>
  Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Prompt_For_Price_YN.
  ''' </summary>
  Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Prompt_For_Price_YN.
  ''' </summary>
  Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Prompt_For_Price_YN.
  ''' </summary>
  Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Prompt_For_Price_YN. Both ("N", "E") and ("N", Nothing) produce the same
  ''' plain-equality call.
  ''' </summary>
  Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Prompt_For_Price_YN. The method throws if values is Nothing, because Count is read
  ''' first.
  ''' </summary>
  Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Prompt_For_Price_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Prompt_For_Price_YN.
  ''' </summary>
  Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
      m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Prompt_For_Price_YN.
  ''' </summary>
  Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
      m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "POS_Discountable_YN"
  ''' <summary>
  ''' Exact match on POS_Discountable_YN.
  ''' </summary>
  Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on POS_Discountable_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on POS_Discountable_YN.
  ''' </summary>
  Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on POS_Discountable_YN.
  ''' </summary>
  Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on POS_Discountable_YN.
  ''' </summary>
  Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for POS_Discountable_YN. An unrecognised code such as "EQ" falls through every
  ''' branch silently.
  ''' </summary>
  Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on POS_Discountable_YN. The caller's list object becomes the criteria's
  ''' StaticInValues.
  ''' </summary>
  Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("POS_Discountable_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on POS_Discountable_YN.
  ''' </summary>
  Public Sub SetWhere_POS_Discountable_YN_IsNull()
      m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on POS_Discountable_YN.
  ''' </summary>
  Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
      m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Variable_Weight_YN"
  ''' <summary>
  ''' Exact match on Variable_Weight_YN.
  ''' </summary>
  Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Variable_Weight_YN.
  ''' </summary>
  Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Variable_Weight_YN.
  ''' </summary>
  Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Variable_Weight_YN.
  ''' </summary>
  Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Variable_Weight_YN.
  ''' </summary>
  Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Variable_Weight_YN. At most one condition is added per call, because the
  ''' branches are exclusive.
  ''' </summary>
  Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Variable_Weight_YN.
  ''' </summary>
  Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Variable_Weight_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Variable_Weight_YN.
  ''' </summary>
  Public Sub SetWhere_Variable_Weight_YN_IsNull()
      m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Variable_Weight_YN.
  ''' </summary>
  Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
      m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Food_Stamps_YN"
  ''' <summary>
  ''' Exact match on Food_Stamps_YN.
  ''' </summary>
  Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Food_Stamps_YN.
  ''' </summary>
  Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Food_Stamps_YN.
  ''' </summary>
  Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Food_Stamps_YN.
  ''' </summary>
  Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Food_Stamps_YN.
  ''' </summary>
  Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Food_Stamps_YN. The code is read only after the value passes the Nothing and
  ''' trimmed-blank guard.
  ''' </summary>
  Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Food_Stamps_YN.
  ''' </summary>
  Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Food_Stamps_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Food_Stamps_YN.
  ''' </summary>
  Public Sub SetWhere_Food_Stamps_YN_IsNull()
      m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Food_Stamps_YN.
  ''' </summary>
  Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
      m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Rain_Check_YN"
  ''' <summary>
  ''' Exact match on Rain_Check_YN.
  ''' </summary>
  Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Rain_Check_YN.
  ''' </summary>
  Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Rain_Check_YN.
  ''' </summary>
  Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Rain_Check_YN.
  ''' </summary>
  Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Rain_Check_YN.
  ''' </summary>
  Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Rain_Check_YN, following the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Rain_Check_YN.
  ''' </summary>
  Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Rain_Check_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Rain_Check_YN.
  ''' </summary>
  Public Sub SetWhere_Rain_Check_YN_IsNull()
      m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Rain_Check_YN.
  ''' </summary>
  Public Sub SetWhere_Rain_Check_YN_IsNotNull()
      m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "SubCategoryOverride_YN"
  ''' <summary>
  ''' Exact match on SubCategoryOverride_YN.
  ''' </summary>
  Public Sub SetWhere_SubCategoryOverride_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on SubCategoryOverride_YN.
  ''' </summary>
  Public Sub SetWhere_SubCategoryOverride_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on SubCategoryOverride_YN.
  ''' </summary>
  Public Sub SetWhere_SubCategoryOverride_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on SubCategoryOverride_YN.
  ''' </summary>
  Public Sub SetWhere_SubCategoryOverride_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on SubCategoryOverride_YN.
  ''' </summary>
  Public Sub SetWhere_SubCategoryOverride_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for SubCategoryOverride_YN. ("Y", "ENC") adds _Equals with True; ("Y", "enc") adds
  ''' nothing.
  ''' </summary>
  Public Sub SetWhere_SubCategoryOverride_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on SubCategoryOverride_YN.
  ''' </summary>
  Public Sub SetWhere_SubCategoryOverride_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("SubCategoryOverride_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on SubCategoryOverride_YN.
  ''' </summary>
  Public Sub SetWhere_SubCategoryOverride_YN_IsNull()
      m_DataQuery.AddCriteria("SubCategoryOverride_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on SubCategoryOverride_YN.
  ''' </summary>
  Public Sub SetWhere_SubCategoryOverride_YN_IsNotNull()
      m_DataQuery.AddCriteria("SubCategoryOverride_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Creat_DT"
  ''' <summary>
  ''' Exact date match on Creat_DT. IsDate screens the text and CType parses it with the current
  ''' culture, so what "03/04/2024" means depends on the culture settings. A time part, if given, is
  ''' kept.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsDate(value)) Then
      m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Two-argument form. It forwards to the three-argument overload with TruncDateField set to True.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      SetWhere_Creat_DT_Range(StartValue, EndValue, True)
  End Sub
  ''' <summary>
  ''' Chooses between a Between condition and a single-date condition. Everything depends on
  ''' StartValue: if it is blank, nothing is added even when EndValue is a valid date.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      If (Not StartValue Is Nothing Andalso Not String.IsNullOrEmpty(StartValue.Trim())) Then
          ' Both ends must parse for Between. For example, "1/1/2024" and "1/31/2024" set value
          ' and Endvalue; an unparseable EndValue drops to the branch below.
          If IsDate(StartValue) AndAlso IsDate(EndValue) Then
              ' This branch gets its criteria from m_DataQuery.NewQueryCriteria, not DataQuery. It
              ' sets its fields in place and makes no AddCriteria call.
              Dim oCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
              oCriteria.colname = "Creat_DT"
              oCriteria.value = CType(StartValue, Date)
              oCriteria.Endvalue = CType(EndValue, Date)
              oCriteria.op = DataqueryOps.Between
              oCriteria.TruncDate = TruncDateField
          ElseIf IsDate(StartValue) Then
              Dim oCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
              oCriteria.colname = "Creat_DT"
              oCriteria.value = CType(StartValue, Date)
              oCriteria.op = DataqueryOps._Equals
              ' Only this single-date branch assigns DataType. The Between branch above leaves it
              ' as NewQueryCriteria returned it.
              oCriteria.TruncDate = TruncDateField
              oCriteria.DataType = "DateTime"
          End If
      End If
  End Sub
  ''' <summary>
  ''' Same as the single-date branch of Range, but TruncDate is always True. It is meant for
  ''' matching a whole day from a date string.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
          Dim oCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
          oCriteria.colname = "Creat_DT"
          oCriteria.value = CType(value, Date)
          oCriteria.op = DataqueryOps._Equals
          oCriteria.TruncDate = True
          oCriteria.DataType = "DateTime"
      End If
  End Sub
  ''' <summary>
  ''' Takes a Date directly, so nothing is parsed or checked. Passing Nothing gives the Date default
  ''' of 1/1/0001, which is still added.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
      m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub
  ''' <summary>
  ''' Upper bound on Creat_DT. Pairing it with GreaterThan gives an open interval; Range gives
  ''' Between instead.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
      m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
  End Sub
  ''' <summary>
  ''' Null test on Creat_DT, with an empty operand and the "DateTime" tag.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNull()
      m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Creat_DT.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNotNull()
      m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Creat_BY"
  ''' <summary>
  ''' Exact match on Creat_BY text.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Creat_BY. For example, "adm" with the True flag targets names holding those
  ''' letters.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Creat_BY.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Creat_BY.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Creat_BY.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Creat_BY, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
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
  ''' IN list on Creat_BY.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Creat_BY")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Creat_BY.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IsNull()
      m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Creat_BY.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IsNotNull()
      m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Mod_DT"
  ''' <summary>
  ''' Exact date match on Mod_DT, after IsDate validation and a culture-dependent CType conversion.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsDate(value)) Then
      m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Defaults TruncDateField to True when the caller gives only the two ends.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      SetWhere_Mod_DT_Range(StartValue, EndValue, True)
  End Sub
  ''' <summary>
  ''' Range on Mod_DT. Both ends valid gives Between; a valid start only gives single-date equality;
  ''' a blank or invalid start gives nothing.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      If (Not StartValue Is Nothing Andalso Not String.IsNullOrEmpty(StartValue.Trim())) Then
          ' IsDate(EndValue) is False for Nothing, so a missing end never throws here.
          If IsDate(StartValue) AndAlso IsDate(EndValue) Then
              Dim oCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
              oCriteria.colname = "Mod_DT"
              oCriteria.value = CType(StartValue, Date)
              oCriteria.Endvalue = CType(EndValue, Date)
              oCriteria.op = DataqueryOps.Between
              oCriteria.TruncDate = TruncDateField
          ElseIf IsDate(StartValue) Then
              Dim oCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
              oCriteria.colname = "Mod_DT"
              oCriteria.value = CType(StartValue, Date)
              oCriteria.op = DataqueryOps._Equals
              oCriteria.TruncDate = TruncDateField
              oCriteria.DataType = "DateTime"
          End If
      End If
  End Sub
  ''' <summary>
  ''' Whole-day match on Mod_DT. TruncDate is forced True whatever the caller wants.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
          Dim oCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
          oCriteria.colname = "Mod_DT"
          oCriteria.value = CType(value, Date)
          oCriteria.op = DataqueryOps._Equals
          oCriteria.TruncDate = True
          oCriteria.DataType = "DateTime"
      End If
  End Sub
  ''' <summary>
  ''' Lower bound on Mod_DT from a Date value. There is no validation, because the parameter is
  ''' already typed.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
      m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub
  ''' <summary>
  ''' Upper bound on Mod_DT from a Date value.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
      m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
  End Sub
  ''' <summary>
  ''' Null test on Mod_DT.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_IsNull()
      m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Mod_DT.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_IsNotNull()
      m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Mod_BY"
  ''' <summary>
  ''' Exact match on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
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
  ''' IN list on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Mod_BY")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IsNull()
      m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IsNotNull()
      m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Activ_YN"
  ''' <summary>
  ''' Exact match on Activ_YN. The value is sent as given, so " Y" keeps its leading space.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Activ_YN.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Activ_YN.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Activ_YN.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Activ_YN.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Activ_YN. ("Y", "E") and ("Y", "") both add plain equality.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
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
  ''' IN list on Activ_YN.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Activ_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Activ_YN.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IsNull()
      m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Activ_YN.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IsNotNull()
      m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Account_Set_ID"
  ''' <summary>
  ''' Numeric exact match on Account_Set_ID. "4" becomes 4D; "0" and blanks add nothing.
  ''' </summary>
  Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        If value <> 0 Then
        m_DataQuery.AddCriteria("Account_Set_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Raw-string greater-than on Account_Set_ID, where zero is accepted.
  ''' </summary>
  Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Account_Set_ID. The entries are strings, checked neither for being numeric nor for
  ''' being blank.
  ''' </summary>
  Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Account_Set_ID")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Account_Set_ID.
  ''' </summary>
  Public Sub SetWhere_Account_Set_ID_IsNull()
    m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Account_Set_ID.
  ''' </summary>
  Public Sub SetWhere_Account_Set_ID_IsNotNull()
    m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Product_Group_TX"
  ''' <summary>
  ''' Exact match on Product_Group_TX.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Product_Group_TX.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Product_Group_TX.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Product_Group_TX.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Product_Group_TX.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Product_Group_TX.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Product_Group_TX.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Product_Group_TX")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Product_Group_TX.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX_IsNull()
      m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Product_Group_TX.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX_IsNotNull()
      m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Default_Tax_ID1"
  ''' <summary>
  ''' Numeric exact match on Default_Tax_ID1. The zero check means that value can only be matched
  ''' through GreaterThan or the list filter.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID1_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        If value <> 0 Then
        m_DataQuery.AddCriteria("Default_Tax_ID1", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Greater-than on Default_Tax_ID1, with the unconverted string as operand.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID1_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Default_Tax_ID1", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Default_Tax_ID1.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID1_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Default_Tax_ID1")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Default_Tax_ID1.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID1_IsNull()
    m_DataQuery.AddCriteria("Default_Tax_ID1", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Default_Tax_ID1.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID1_IsNotNull()
    m_DataQuery.AddCriteria("Default_Tax_ID1", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Default_Tax_ID2"
  ''' <summary>
  ''' Numeric exact match on Default_Tax_ID2, with zero skipped.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID2_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        If value <> 0 Then
        m_DataQuery.AddCriteria("Default_Tax_ID2", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Greater-than on Default_Tax_ID2.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID2_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Default_Tax_ID2", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Default_Tax_ID2.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID2_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Default_Tax_ID2")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Default_Tax_ID2.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID2_IsNull()
    m_DataQuery.AddCriteria("Default_Tax_ID2", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Default_Tax_ID2.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID2_IsNotNull()
    m_DataQuery.AddCriteria("Default_Tax_ID2", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Default_Tax_ID3"
  ''' <summary>
  ''' Numeric exact match on Default_Tax_ID3, with zero skipped.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID3_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        If value <> 0 Then
        m_DataQuery.AddCriteria("Default_Tax_ID3", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Greater-than on Default_Tax_ID3.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID3_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Default_Tax_ID3", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Default_Tax_ID3.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID3_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Default_Tax_ID3")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Default_Tax_ID3.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID3_IsNull()
    m_DataQuery.AddCriteria("Default_Tax_ID3", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Default_Tax_ID3.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID3_IsNotNull()
    m_DataQuery.AddCriteria("Default_Tax_ID3", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Default_Tax_ID4"
  ''' <summary>
  ''' Numeric exact match on Default_Tax_ID4, with zero skipped.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID4_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        If value <> 0 Then
        m_DataQuery.AddCriteria("Default_Tax_ID4", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Greater-than on Default_Tax_ID4.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID4_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Default_Tax_ID4", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Default_Tax_ID4.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID4_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Default_Tax_ID4")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Default_Tax_ID4.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID4_IsNull()
    m_DataQuery.AddCriteria("Default_Tax_ID4", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Default_Tax_ID4.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID4_IsNotNull()
    m_DataQuery.AddCriteria("Default_Tax_ID4", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Default_Tax_ID5"
  ''' <summary>
  ''' Numeric exact match on Default_Tax_ID5, with zero skipped.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID5_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        If value <> 0 Then
        m_DataQuery.AddCriteria("Default_Tax_ID5", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Greater-than on Default_Tax_ID5.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID5_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Default_Tax_ID5", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Default_Tax_ID5.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID5_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Default_Tax_ID5")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Default_Tax_ID5.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID5_IsNull()
    m_DataQuery.AddCriteria("Default_Tax_ID5", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Default_Tax_ID5.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID5_IsNotNull()
    m_DataQuery.AddCriteria("Default_Tax_ID5", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Default_Tax_ID6"
  ''' <summary>
  ''' Numeric exact match on Default_Tax_ID6, with zero skipped.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID6_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        If value <> 0 Then
        m_DataQuery.AddCriteria("Default_Tax_ID6", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Greater-than on Default_Tax_ID6.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID6_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Default_Tax_ID6", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Default_Tax_ID6.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID6_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Default_Tax_ID6")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Default_Tax_ID6.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID6_IsNull()
    m_DataQuery.AddCriteria("Default_Tax_ID6", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Default_Tax_ID6.
  ''' </summary>
  Public Sub SetWhere_Default_Tax_ID6_IsNotNull()
    m_DataQuery.AddCriteria("Default_Tax_ID6", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Exclude_From_Report_YN"
  ''' <summary>
  ''' Exact match on Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
      m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_Contains(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True)
      End If
  End Sub
  ''' <summary>
  ''' Starts-with on Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.StartsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Ends-with on Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True)
      End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals, True)
      End If
  End Sub
  ''' <summary>
  ''' Dispatcher for Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN(ByVal value As String, ByVal QueryOption As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim())) Then
          If QueryOption = "C" Then
              m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True)
          ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
          ElseIf QueryOption = "SW" Then
              m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.StartsWith, True)
          ElseIf QueryOption = "EW" Then
              m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True)
          ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
              m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals, True)
          End If
      End If
  End Sub
  ''' <summary>
  ''' IN list on Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_IN_List(ByVal values As List(Of String))
      If (values.Count > 0) Then
          Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
          oCriteria.colname = ("Exclude_From_Report_YN")
          oCriteria.op = DataqueryOps.InQuery
          oCriteria.StaticInValues = values
      End If
  End Sub
  ''' <summary>
  ''' Null test on Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_IsNull()
      m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()
      m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "StoreLiveCloud_Category_ID"
  ''' <summary>
  ''' Numeric exact match on StoreLiveCloud_Category_ID. "250" becomes 250D; "0" adds nothing.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_Category_ID_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        If value <> 0 Then
        m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Greater-than on StoreLiveCloud_Category_ID. With "0" it adds a GreaterThan condition with that
  ''' operand, since there is no zero skip.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_Category_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on StoreLiveCloud_Category_ID.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_Category_ID_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("StoreLiveCloud_Category_ID")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on StoreLiveCloud_Category_ID.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_Category_ID_IsNull()
    m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on StoreLiveCloud_Category_ID.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_Category_ID_IsNotNull()
    m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "StoreLiveCloud_LastLocalUpdate_DT"
  ''' <summary>
  ''' Exact date match on StoreLiveCloud_LastLocalUpdate_DT. A time component in the text is kept by
  ''' CType.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsDate(value)) Then
      m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Defaults TruncDateField to True for StoreLiveCloud_LastLocalUpdate_DT ranges.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
  End Sub
  ''' <summary>
  ''' Range on StoreLiveCloud_LastLocalUpdate_DT. It takes the same three paths as the Creat_DT and
  ''' Mod_DT ranges: Between, start-only equality, or nothing.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      If (Not StartValue Is Nothing Andalso Not String.IsNullOrEmpty(StartValue.Trim())) Then
          ' Nothing checks that the start is before the end, so "2/1/2024" to "1/1/2024" is stored
          ' in that order.
          If IsDate(StartValue) AndAlso IsDate(EndValue) Then
              Dim oCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
              oCriteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
              oCriteria.value = CType(StartValue, Date)
              oCriteria.Endvalue = CType(EndValue, Date)
              oCriteria.op = DataqueryOps.Between
              oCriteria.TruncDate = TruncDateField
          ElseIf IsDate(StartValue) Then
              Dim oCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
              oCriteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
              oCriteria.value = CType(StartValue, Date)
              oCriteria.op = DataqueryOps._Equals
              oCriteria.TruncDate = TruncDateField
              oCriteria.DataType = "DateTime"
          End If
      End If
  End Sub
  ''' <summary>
  ''' Whole-day match on StoreLiveCloud_LastLocalUpdate_DT, with TruncDate forced True.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
      If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
          Dim oCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
          oCriteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
          oCriteria.value = CType(value, Date)
          oCriteria.op = DataqueryOps._Equals
          oCriteria.TruncDate = True
          oCriteria.DataType = "DateTime"
      End If
  End Sub
  ''' <summary>
  ''' Lower bound on StoreLiveCloud_LastLocalUpdate_DT from a Date value.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As Date)
      m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub
  ''' <summary>
  ''' Upper bound on StoreLiveCloud_LastLocalUpdate_DT from a Date value.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As Date)
      m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)
  End Sub
  ''' <summary>
  ''' Null test on StoreLiveCloud_LastLocalUpdate_DT.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
      m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on StoreLiveCloud_LastLocalUpdate_DT.
  ''' </summary>
  Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
      m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  End Sub
#End Region

#Region "Tax_Code_ID"
  ''' <summary>
  ''' Numeric exact match on Tax_Code_ID, with zero skipped.
  ''' </summary>
  Public Sub SetWhere_Tax_Code_ID_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        If value <> 0 Then
        m_DataQuery.AddCriteria("Tax_Code_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Greater-than on Tax_Code_ID.
  ''' </summary>
  Public Sub SetWhere_Tax_Code_ID_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Tax_Code_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Tax_Code_ID.
  ''' </summary>
  Public Sub SetWhere_Tax_Code_ID_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Tax_Code_ID")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Tax_Code_ID.
  ''' </summary>
  Public Sub SetWhere_Tax_Code_ID_IsNull()
    m_DataQuery.AddCriteria("Tax_Code_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Tax_Code_ID.
  ''' </summary>
  Public Sub SetWhere_Tax_Code_ID_IsNotNull()
    m_DataQuery.AddCriteria("Tax_Code_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region
          
#Region "Default_Target_Margin_NR"
  ''' <summary>
  ''' Numeric exact match on Default_Target_Margin_NR. "12.5" becomes 12.5D, but a margin of exactly
  ''' 0 adds no equality condition because of the zero skip.
  ''' </summary>
  Public Sub SetWhere_Default_Target_Margin_NR_Equals(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
        ' "0.000" also compares as equal to zero here, so any spelling of zero is skipped.
        If value <> 0 Then
        m_DataQuery.AddCriteria("Default_Target_Margin_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End If
  End Sub
  ''' <summary>
  ''' Greater-than on Default_Target_Margin_NR. Fractional text such as "7.25" passes IsNumeric and
  ''' goes through as the raw string.
  ''' </summary>
  Public Sub SetWhere_Default_Target_Margin_NR_GreaterThan(ByVal value As String)
    If (Not value Is Nothing Andalso Not String.IsNullOrEmpty(value.Trim()) Andalso IsNumeric(value)) Then
       m_DataQuery.AddCriteria("Default_Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  ''' <summary>
  ''' IN list on Default_Target_Margin_NR. Entries like "10" and "10.0" are kept as separate
  ''' strings; nothing normalises them.
  ''' </summary>
  Public Sub SetWhere_Default_Target_Margin_NR_IN_List(ByVal values As List(Of String))
    If (values.Count > 0) Then
      Dim oCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oCriteria.colname = ("Default_Target_Margin_NR")
        oCriteria.op = DataqueryOps.InQuery
        oCriteria.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null test on Default_Target_Margin_NR.
  ''' </summary>
  Public Sub SetWhere_Default_Target_Margin_NR_IsNull()
    m_DataQuery.AddCriteria("Default_Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Not-null test on Default_Target_Margin_NR.
  ''' </summary>
  Public Sub SetWhere_Default_Target_Margin_NR_IsNotNull()
    m_DataQuery.AddCriteria("Default_Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub
#End Region

#End Region

#End Region

End Class
