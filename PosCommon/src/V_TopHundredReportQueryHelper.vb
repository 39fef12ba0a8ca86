' Turns caller-supplied strings and dates into filter conditions for a top-hundred report query,
' one setter per column and comparison. Numeric columns (Item_ID, Qty, ExtPrice, cost,
' grossprofit, Store_ID) get equality, greater-than, in-list and null tests. Text columns get
' exact, contains, prefix, suffix, flagged-equality and option-code setters. Sale_DT gets
' equality, range, comparison and null setters. Every single-string setter first screens out
' Nothing and whitespace-only input, and numeric or date setters also require parsable text, so a
' caller can pass every search field through unchecked. The class holds no state of its own: all
' setters act on the query object inherited from the base helper.
Option Explicit On

''' <summary>
''' Declares no fields. Each setter works through members inherited from GalriVik.BaseQueryHelper:
''' m_DataQuery for most setters, and DataQuery for the in-list setters.
''' </summary>
Public Class V_TopHundredReportQueryHelper

  Inherits GalriVik.BaseQueryHelper
  ''' <summary>
  ''' Adds an Item_ID equality only when the text is non-blank, numeric and non-zero. The checks are
  ''' nested in that order so Trim never runs on Nothing and CDbl never sees non-numeric text. For
  ''' example, "12" becomes decimal 12. "0", "0.00" or "abc" add nothing, so zero acts as no filter
  ''' and cannot be selected this way.
  ''' </summary>
  Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          If CDbl(value) <> 0 Then
            ' CDbl serves only the zero test; the value handed on is the Decimal from CDec, which
            ' keeps the typed digits exactly.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Unlike the equality setter, this has no zero check. The original string, not a converted
  ''' number, goes to AddCriteria with the "Decimal" tag. So "0" yields an Item_ID greater-than-zero
  ''' condition.
  ''' </summary>
  Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Builds an IN condition from the raw strings, with no numeric check on the entries. An empty
  ''' list adds nothing. A Nothing list fails at values.Count with a NullReferenceException instead
  ''' of being ignored the way blank text is elsewhere.
  ''' </summary>
  Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      ' The criterion comes from NewQueryCriteria and is filled in field by field rather than
      ' through AddCriteria.
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "Item_ID"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' The null tests take no input, so unlike the value setters they call AddCriteria
  ''' unconditionally.
  ''' </summary>
  Public Sub SetWhere_Item_ID_IsNull()
    m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Item_ID_IsNotNull()
    m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Only Nothing and whitespace-only text are screened out. The untrimmed value is what gets
  ''' passed, so "  A1 " reaches AddCriteria with its spaces intact.
  ''' </summary>
  Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The contains, starts-with and ends-with setters and the no-case equality all pass a trailing
  ''' True to AddCriteria, which plain equality omits.
  ''' </summary>
  Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Differs from SetWhere_SKU_TX_Equals only in the trailing True argument; both use the _Equals
  ''' operator.
  ''' </summary>
  Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Chooses the operator from a code. "C" gives contains, "E" or empty gives equality without the
  ''' flag, "SW" gives starts-with, "EW" gives ends-with, and "ENC" gives equality with the trailing
  ''' True. Any other code, such as "X", matches no branch and adds nothing. Under VB string rules a
  ''' Nothing code compares equal to String.Empty.
  ''' </summary>
  Public Sub SetWhere_SKU_TX(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If QueryOption = "C" Then
          m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
          m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
          m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
          m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
          m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Same pattern as the Item_ID list: entries go in unchanged, and an empty list adds nothing.
  ''' </summary>
  Public Sub SetWhere_SKU_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "SKU_TX"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_SKU_TX_IsNull()
    m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_SKU_TX_IsNotNull()
    m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' As with Item_ID, input that converts to zero, such as "0" or "-0", adds no Qty equality.
  ''' </summary>
  Public Sub SetWhere_Qty_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          If CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Negative text passes IsNumeric. So "-5" yields Qty greater than -5, a condition that includes
  ''' zero quantities the equality setter cannot target.
  ''' </summary>
  Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          m_DataQuery.AddCriteria("Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Entries are not validated as numbers, so a non-numeric entry reaches the query unchanged.
  ''' </summary>
  Public Sub SetWhere_Qty_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "Qty"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Qty_IsNull()
    m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Qty_IsNotNull()
    m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' "19.99" is carried as decimal 19.99 through CDec. A price of "0" is skipped like the other
  ''' numeric equalities.
  ''' </summary>
  Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          If CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' IsNumeric only confirms the text parses as a number. AddCriteria receives the string itself,
  ''' not its Decimal conversion.
  ''' </summary>
  Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Builds the ExtPrice IN criterion exactly like the other list setters; a list with entries is
  ''' required for anything to happen.
  ''' </summary>
  Public Sub SetWhere_ExtPrice_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "ExtPrice"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_ExtPrice_IsNull()
    m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_ExtPrice_IsNotNull()
    m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Unlike the numeric columns, "0" is an ordinary Dept filter here because no zero check applies
  ''' to text.
  ''' </summary>
  Public Sub SetWhere_Dept_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
      End If
    End If
  End Sub

  Public Sub SetWhere_Dept_Contains(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Uses the same _Equals operator as SetWhere_Dept_Equals; the trailing True is the only
  ''' difference.
  ''' </summary>
  Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The code mapping matches SetWhere_SKU_TX. For example, ("Hardware", "C") gives a Dept contains
  ''' condition with the True flag, while an unrecognised code adds nothing.
  ''' </summary>
  Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If QueryOption = "C" Then
          m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
          m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
          m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
          m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
          m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' A non-empty list is the only precondition; blank strings inside it are not filtered out.
  ''' </summary>
  Public Sub SetWhere_Dept_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "Dept"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  ''' <summary>
  ''' Null tests for Dept pass the "String" tag, matching the type used by the other Dept setters.
  ''' </summary>
  Public Sub SetWhere_Dept_IsNull()
    m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Dept_IsNotNull()
    m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' A name with surrounding spaces is passed with them; only a name that is entirely whitespace is
  ''' ignored.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      End If
    End If
  End Sub

  Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Traced: ("Bolt", "SW") passes both blank checks and matches the third branch, giving a Name_TX
  ''' starts-with condition with the True flag. ("Bolt", "sw") matches no branch when compared
  ''' case-sensitively.
  ''' </summary>
  Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If QueryOption = "C" Then
          m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
          m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
          m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
          m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
          m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Same list handling as the other text columns; the list must not be Nothing.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "Name_TX"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' cost follows the numeric equality rule: non-blank, numeric and non-zero, converted with CDec
  ''' before being added.
  ''' </summary>
  Public Sub SetWhere_cost_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          If CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("cost", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Accepts zero and negative text, so "0" selects rows whose cost exceeds zero.
  ''' </summary>
  Public Sub SetWhere_cost_GreaterThan(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          m_DataQuery.AddCriteria("cost", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
      End If
    End If
  End Sub

  Public Sub SetWhere_cost_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "cost"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_cost_IsNull()
    m_DataQuery.AddCriteria("cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_cost_IsNotNull()
    m_DataQuery.AddCriteria("cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' A negative profit such as "-3.50" passes both checks and becomes decimal -3.5 in the
  ''' condition. Only an exact zero is skipped.
  ''' </summary>
  Public Sub SetWhere_grossprofit_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          If CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("grossprofit", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' The text is forwarded as typed, so "10.0" and "10" reach AddCriteria as different strings,
  ''' both tagged "Decimal".
  ''' </summary>
  Public Sub SetWhere_grossprofit_GreaterThan(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          m_DataQuery.AddCriteria("grossprofit", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
      End If
    End If
  End Sub

  Public Sub SetWhere_grossprofit_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "grossprofit"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_grossprofit_IsNull()
    m_DataQuery.AddCriteria("grossprofit", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_grossprofit_IsNotNull()
    m_DataQuery.AddCriteria("grossprofit", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' Store 0 cannot be selected by equality because zero is skipped. Text like "007" converts to
  ''' decimal 7.
  ''' </summary>
  Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          If CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same greater-than handling as the other numeric columns, with zero allowed.
  ''' </summary>
  Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsNumeric(value) Then
          m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Store IDs in the list stay strings; nothing converts them with CDec as the equality setter
  ''' does.
  ''' </summary>
  Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "Store_ID"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Store_ID_IsNull()
    m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Store_ID_IsNotNull()
    m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Vendor text filters share the screening rule: reject Nothing or whitespace-only, pass the
  ''' value untrimmed.
  ''' </summary>
  Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      End If
    End If
  End Sub

  Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Adds the True flag to an _Equals condition on Vendor_Name_TX, unlike
  ''' SetWhere_Vendor_Name_TX_Equals.
  ''' </summary>
  Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Codes map as in SetWhere_SKU_TX. A blank value adds nothing whatever the code, because the
  ''' value checks run before the code is looked at.
  ''' </summary>
  Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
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
    End If
  End Sub
  ''' <summary>
  ''' Builds the Vendor_Name_TX IN criterion only for a non-empty list.
  ''' </summary>
  Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "Vendor_Name_TX"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Vendor_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' IsDate guards CDate, which would throw on text it cannot parse. No TruncDate flag is set here,
  ''' unlike SetWhere_Sale_DT_DateTrunc.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsDate(value) Then
          m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Defaults TruncDateField to True, so omitting it is the same as passing True to the
  ''' three-argument overload.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
    SetWhere_Sale_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Only StartValue is screened for Nothing and blank; EndValue relies on IsDate, which returns
  ''' False for Nothing or blank text. With both dates valid it builds a Between criterion. With a
  ''' valid start and an unusable end it falls back to equality on the start. With a blank or
  ''' invalid start it adds nothing, even when the end is a valid date.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
    If StartValue IsNot Nothing Then
      If Not String.IsNullOrEmpty(StartValue.Trim()) Then
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
          ' Populated directly so that both an end value and the TruncDate flag can be set on one
          ' criterion.
          Dim qcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
          qcrit.colname = "Sale_DT"
          qcrit.value = CDate(StartValue)
          qcrit.Endvalue = CDate(EndValue)
          qcrit.op = GalriVik.DataqueryOps.Between
          ' The caller's flag is passed through; the two-argument overload always supplies True
          ' here.
          qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
          Dim qcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
          qcrit.colname = "Sale_DT"
          qcrit.value = CDate(StartValue)
          qcrit.op = GalriVik.DataqueryOps._Equals
          qcrit.TruncDate = TruncDateField
          qcrit.DataType = "DateTime"
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Builds the same criterion as the equality fallback in SetWhere_Sale_DT_Range, except TruncDate
  ''' is always True.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If IsDate(value) Then
          Dim qcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
          qcrit.colname = "Sale_DT"
          qcrit.value = CDate(value)
          qcrit.op = GalriVik.DataqueryOps._Equals
          qcrit.TruncDate = True
          qcrit.DataType = "DateTime"
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Takes a Date, not a string, so there is no parsing or blank check. A Date left at its default
  ''' value is passed on as is.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
  End Sub

  ''' <summary>
  ''' Mirrors the greater-than setter with the LessThan operator. Pairing it with
  ''' SetWhere_Sale_DT_GreaterThan gives an open interval instead of the Between used by the range
  ''' setter.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
    m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
  End Sub
  Public Sub SetWhere_Sale_DT_IsNull()
    m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Sale_DT_IsNotNull()
    m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
  End Sub

  ''' <summary>
  ''' Any non-blank text is accepted; nothing restricts the value to particular letters.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_Equals(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals)
      End If
    End If
  End Sub

  Public Sub SetWhere_Exclude_From_Report_YN_Contains(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      End If
    End If
  End Sub

  Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same code mapping as the other text columns. For example, ("Y", "E") adds a plain equality on
  ''' Exclude_From_Report_YN.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing Then
      If Not String.IsNullOrEmpty(value.Trim()) Then
        If QueryOption = "C" Then
          m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
          m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
          m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
          m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
          m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Takes the list as given; callers must supply a non-Nothing list.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
    If values.Count > 0 Then
      Dim dqcrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
      dqcrit.colname = "Exclude_From_Report_YN"
      dqcrit.op = GalriVik.DataqueryOps.InQuery
      dqcrit.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Exclude_From_Report_YN_IsNull()
    m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
  End Sub

  ''' <summary>
  ''' Like the other null tests, this always adds a condition, since there is no input to screen.
  ''' </summary>
  Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()
    m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
  End Sub

End Class
