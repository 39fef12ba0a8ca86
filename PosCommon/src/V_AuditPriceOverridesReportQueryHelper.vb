' Turns caller-supplied strings, lists and dates into filter criteria for a report query over
' audited price overrides, writing each one to the m_DataQuery object inherited from
' BaseQueryHelper. Every column has its own group of setters. Numeric columns check input with
' IsNumeric, and their equality setter treats zero as "no filter". Text columns ignore blank input
' and pick between equals, contains, starts-with and ends-with. The two date columns add ranges,
' single dates or truncated dates. Nothing is returned and no state is kept here, so the setters
' can be called in any order, and input that is blank or fails validation adds nothing.
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports GalriVik

''' <summary>
''' Holds no fields of its own. Every setter works through the inherited m_DataQuery, or through the
''' criteria objects that DataQuery and m_DataQuery hand out, so the criteria from several calls all
''' end up on the same shared query.
''' </summary>
Public Class V_AuditPriceOverridesReportQueryHelper
  Inherits BaseQueryHelper

  ''' <summary>
  ''' Adds Item_ID = value only when value is not blank, is numeric and is not zero. For example,
  ''' "15" passes IsNumeric, CDbl gives 15, and a Decimal equality on 15 is added. "0" or "0.00"
  ''' gives CDbl = 0, so nothing is added and the call acts as "no filter".
  ''' </summary>
  Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

    ' AndAlso short-circuits, so Trim is never called on Nothing. Trim only decides whether the
    ' value is blank: the untrimmed string is what IsNumeric and CType see next.
    If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) _
              AndAlso IsNumeric(value) Then
      ' The empty Then branch is how zero gets skipped. A zero ID therefore can't be searched for
      ' with this method.
      If CDbl(value) = 0 Then
      Else
        ' CType converts using the current culture. A numeric string outside Decimal's range, such
        ' as a large exponent form that IsNumeric and CDbl accept, throws OverflowException here
        ' rather than being skipped.
        m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), _
           "Decimal", DataqueryOps._Equals)
      End If

    End If

  End Sub

  ''' <summary>
  ''' Unlike the Equals setter, there is no zero skip, so "0" adds Item_ID greater than 0. The raw
  ''' string, not a converted number, goes in as the value, with "Decimal" naming its type.
  ''' </summary>
  Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("Item_ID", value, _
                              "Decimal", DataqueryOps.GREATERTHAN)
    End If
  End Sub

  ''' <summary>
  ''' Makes an InQuery criterion whose static value list is the caller's list. Count is read with no
  ''' null check, so passing Nothing throws NullReferenceException. An empty list adds nothing. The
  ''' criterion comes from DataQuery.NewQueryCriteria rather than from m_DataQuery.
  ''' </summary>
  Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Item_ID"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' A null test needs no comparison value. The "Decimal" type name matches the other Item_ID
  ''' setters.
  ''' </summary>
  Public Sub SetWhere_Item_ID_IsNull()
    m_DataQuery.AddCriteria("Item_ID", String.Empty, _
                            "Decimal", DataqueryOps.ISNULL)
  End Sub
  ''' <summary>
  ''' Mirror of SetWhere_Item_ID_IsNull with the ISNOTNULL operator. It takes no input, so every
  ''' call adds a criterion.
  ''' </summary>
  Public Sub SetWhere_Item_ID_IsNotNull()
    m_DataQuery.AddCriteria("Item_ID", String.Empty, _
                            "Decimal", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' Plain string equality, without the trailing True flag that the other Name_TX match setters
  ''' pass. Whitespace-only input counts as blank and adds nothing. Any other value goes through
  ''' untrimmed, so its leading and trailing spaces become part of the match.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Name_TX", value, _
                              "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains match on Name_TX, with the trailing True flag that the Contains, StartsWith, EndsWith
  ''' and EqualsNoCase setters all pass.
  ''' </summary>
  Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Name_TX", value, _
                                "String", DataqueryOps.Contains, True)
    End If
  End Sub
  ''' <summary>
  ''' Starts-with match, with the same guard and trailing True flag as SetWhere_Name_TX_Contains.
  ''' </summary>
  Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Name_TX", value, _
                               "String", _
                              DataqueryOps.STARTSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Ends-with match, with the same guard and trailing True flag as SetWhere_Name_TX_Contains.
  ''' </summary>
  Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Name_TX", value, _
                               "String", _
                              DataqueryOps.ENDSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Identical to SetWhere_Name_TX_Equals except for the trailing True flag, which is the only
  ''' thing that separates the two equality setters.
  ''' </summary>
  Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Name_TX", value, _
                              "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Dispatches on a short code. "C" gives contains, "E" gives plain equals, "SW" starts-with, "EW"
  ''' ends-with and "ENC" equals with the True flag. Any other code, such as "X", adds nothing. In
  ''' Visual Basic, Nothing compares equal to String.Empty, so a Nothing option takes the "E" branch
  ''' as well.
  ''' </summary>
  Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
    'C = Contains
    'SW = Starts With
    'EW = Ends With
    'E = equals
    If value IsNot Nothing AndAlso _
      Not String.IsNullOrEmpty(value.Trim) Then
      ' Branch order matters. An empty option is caught by the second branch and gets plain equals
      ' without the True flag.
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Name_TX", value, _
                                        "String", DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Name_TX", value, _
                                  "String", DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        ' Only "ENC" arrives here, because an empty option has already matched the "E" branch
        ' above.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' Same list rules as SetWhere_Item_ID_IN_List: a Nothing list throws on Count, and an empty list
  ''' adds nothing.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Name_TX"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null test on Name_TX, using the "String" type name that every Name_TX setter uses.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, _
                            "String", DataqueryOps.ISNULL)
  End Sub
  ''' <summary>
  ''' Not-null counterpart of SetWhere_Name_TX_IsNull. It takes no input and always adds its
  ''' criterion.
  ''' </summary>
  Public Sub SetWhere_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Name_TX", String.Empty, _
                            "String", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' The Sku_TX setters repeat the Name_TX pattern column for column: same blank guard, same
  ''' operators, same use of the trailing True flag.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sku_TX", value, _
                              "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains match on Sku_TX. For example, "AB" with blank checks passed adds a contains criterion
  ''' on "AB", carrying the True flag.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sku_TX", value, _
                                "String", DataqueryOps.Contains, True)
    End If
  End Sub
  ''' <summary>
  ''' Starts-with on Sku_TX. The value is passed untrimmed, so " AB" and "AB" are different
  ''' patterns.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sku_TX", value, _
                               "String", _
                              DataqueryOps.STARTSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Ends-with on Sku_TX, with the same guard and flag as the Contains setter.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sku_TX", value, _
                               "String", _
                              DataqueryOps.ENDSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Sku_TX equality with the trailing True flag, unlike SetWhere_Sku_TX_Equals.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Sku_TX", value, _
                              "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Same code table as SetWhere_Name_TX. Trace: value "AB" with option "SW" passes the blank
  ''' check, fails "C" and "E", matches "SW", and adds a starts-with criterion with the True flag.
  ''' The same value with option "" adds plain equality.
  ''' </summary>
  Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)
    'C = Contains
    'SW = Starts With
    'EW = Ends With
    'E = equals
    If value IsNot Nothing AndAlso _
      Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Sku_TX", value, _
                                        "String", DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Sku_TX", value, _
                                  "String", DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        ' Only "ENC" reaches this branch, since an empty option is taken by the "E" branch.
        m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' InQuery on Sku_TX. The list must not be Nothing, and an empty list adds nothing.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Sku_TX"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on Sku_TX take no input and always add their criterion.
  ''' </summary>
  Public Sub SetWhere_Sku_TX_IsNull()
    m_DataQuery.AddCriteria("Sku_TX", String.Empty, _
                            "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Sku_TX_IsNotNull()
    m_DataQuery.AddCriteria("Sku_TX", String.Empty, _
                            "String", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' Same zero-skip rule as Item_ID. Negative numbers are not excluded: "-3" passes IsNumeric, CDbl
  ''' gives -3, which is not zero, so Sale_ID = -3 is added.
  ''' </summary>
  Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) _
              AndAlso IsNumeric(value) Then
      If CDbl(value) = 0 Then
      Else
        m_DataQuery.AddCriteria("Sale_ID", CType(value, Decimal), _
           "Decimal", DataqueryOps._Equals)
      End If

    End If

  End Sub

  ''' <summary>
  ''' Non-numeric text such as "abc" fails IsNumeric and adds nothing. Zero is accepted here, unlike
  ''' in the Equals setter.
  ''' </summary>
  Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("Sale_ID", value, _
                              "Decimal", DataqueryOps.GREATERTHAN)
    End If
  End Sub

  ''' <summary>
  ''' InQuery on Sale_ID, with the same Nothing and empty-list rules as the other IN_List setters.
  ''' </summary>
  Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Sale_ID"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null test on Sale_ID under the "Decimal" type name.
  ''' </summary>
  Public Sub SetWhere_Sale_ID_IsNull()
    m_DataQuery.AddCriteria("Sale_ID", String.Empty, _
                            "Decimal", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Sale_ID_IsNotNull()
    m_DataQuery.AddCriteria("Sale_ID", String.Empty, _
                            "Decimal", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' Equality on POS_Sale_NR, skipping zero. For example, "12.0" passes, CDbl gives 12, and CType
  ''' gives the Decimal 12 for the criterion.
  ''' </summary>
  Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) _
              AndAlso IsNumeric(value) Then
      If CDbl(value) = 0 Then
      Else
        m_DataQuery.AddCriteria("POS_Sale_NR", CType(value, Decimal), _
           "Decimal", DataqueryOps._Equals)
      End If

    End If

  End Sub

  ''' <summary>
  ''' Greater-than on POS_Sale_NR. The raw numeric string is passed, with no zero skip.
  ''' </summary>
  Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("POS_Sale_NR", value, _
                              "Decimal", DataqueryOps.GREATERTHAN)
    End If
  End Sub

  ''' <summary>
  ''' InQuery on POS_Sale_NR. The list must not be Nothing.
  ''' </summary>
  Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "POS_Sale_NR"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on POS_Sale_NR need no input.
  ''' </summary>
  Public Sub SetWhere_POS_Sale_NR_IsNull()
    m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, _
                            "Decimal", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_POS_Sale_NR_IsNotNull()
    m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, _
                            "Decimal", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' Equality on Reg_Num_NR, using the same validate-then-skip-zero steps as
  ''' SetWhere_Item_ID_Equals.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) _
              AndAlso IsNumeric(value) Then
      If CDbl(value) = 0 Then
      Else
        m_DataQuery.AddCriteria("Reg_Num_NR", CType(value, Decimal), _
           "Decimal", DataqueryOps._Equals)
      End If

    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Reg_Num_NR. "0" is accepted and adds Reg_Num_NR greater than 0.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("Reg_Num_NR", value, _
                              "Decimal", DataqueryOps.GREATERTHAN)
    End If
  End Sub

  ''' <summary>
  ''' InQuery on Reg_Num_NR. An empty list adds nothing.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Reg_Num_NR"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null test on Reg_Num_NR, the Decimal column counterpart of the text IsNull setters.
  ''' </summary>
  Public Sub SetWhere_Reg_Num_NR_IsNull()
    m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, _
                            "Decimal", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Reg_Num_NR_IsNotNull()
    m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, _
                            "Decimal", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' The Desc_TX setters follow the Name_TX pattern, with blank input ignored and the value passed
  ''' untrimmed.
  ''' </summary>
  Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Desc_TX", value, _
                              "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Desc_TX, carrying the True flag.
  ''' </summary>
  Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Desc_TX", value, _
                                "String", DataqueryOps.Contains, True)
    End If
  End Sub
  ''' <summary>
  ''' Starts-with on Desc_TX, carrying the True flag.
  ''' </summary>
  Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Desc_TX", value, _
                               "String", _
                              DataqueryOps.STARTSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Ends-with on Desc_TX, carrying the True flag.
  ''' </summary>
  Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Desc_TX", value, _
                               "String", _
                              DataqueryOps.ENDSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Equality on Desc_TX with the True flag. The plain Equals setter above omits the flag.
  ''' </summary>
  Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Desc_TX", value, _
                              "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Desc_TX dispatcher, with the same code table as SetWhere_Name_TX. An unknown code adds
  ''' nothing, and Nothing or "" gives plain equality.
  ''' </summary>
  Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
    'C = Contains
    'SW = Starts With
    'EW = Ends With
    'E = equals
    If value IsNot Nothing AndAlso _
      Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Desc_TX", value, _
                                        "String", DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Desc_TX", value, _
                                  "String", DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' InQuery on Desc_TX. A Nothing list throws when Count is read.
  ''' </summary>
  Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Desc_TX"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on Desc_TX.
  ''' </summary>
  Public Sub SetWhere_Desc_TX_IsNull()
    m_DataQuery.AddCriteria("Desc_TX", String.Empty, _
                            "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Desc_TX_IsNotNull()
    m_DataQuery.AddCriteria("Desc_TX", String.Empty, _
                            "String", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' The Unit_Name_TX setters repeat the text pattern. Only the column name differs from the
  ''' Name_TX group.
  ''' </summary>
  Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Unit_Name_TX", value, _
                              "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Unit_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Unit_Name_TX", value, _
                                "String", DataqueryOps.Contains, True)
    End If
  End Sub
  ''' <summary>
  ''' Starts-with on Unit_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Unit_Name_TX", value, _
                               "String", _
                              DataqueryOps.STARTSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Ends-with on Unit_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Unit_Name_TX", value, _
                               "String", _
                              DataqueryOps.ENDSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Unit_Name_TX.
  ''' </summary>
  Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Unit_Name_TX", value, _
                              "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Unit_Name_TX dispatcher. For example, option "EW" with value "kg" adds an ends-with criterion
  ''' on "kg" with the True flag.
  ''' </summary>
  Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
    'C = Contains
    'SW = Starts With
    'EW = Ends With
    'E = equals
    If value IsNot Nothing AndAlso _
      Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Unit_Name_TX", value, _
                                        "String", DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Unit_Name_TX", value, _
                                  "String", DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' InQuery on Unit_Name_TX, following the same list rules.
  ''' </summary>
  Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Unit_Name_TX"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on Unit_Name_TX.
  ''' </summary>
  Public Sub SetWhere_Unit_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, _
                            "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Unit_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, _
                            "String", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' The Size_TX setters repeat the text pattern. Whitespace-only input is ignored.
  ''' </summary>
  Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Size_TX", value, _
                              "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Size_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Size_TX", value, _
                                "String", DataqueryOps.Contains, True)
    End If
  End Sub
  ''' <summary>
  ''' Starts-with on Size_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Size_TX", value, _
                               "String", _
                              DataqueryOps.STARTSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Ends-with on Size_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Size_TX", value, _
                               "String", _
                              DataqueryOps.ENDSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Size_TX.
  ''' </summary>
  Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Size_TX", value, _
                              "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Size_TX dispatcher. The codes are compared exactly as given, so a lower-case "c" fails every
  ''' branch and adds nothing.
  ''' </summary>
  Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
    'C = Contains
    'SW = Starts With
    'EW = Ends With
    'E = equals
    If value IsNot Nothing AndAlso _
      Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Size_TX", value, _
                                        "String", DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Size_TX", value, _
                                  "String", DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' InQuery on Size_TX. An empty list adds nothing.
  ''' </summary>
  Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Size_TX"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on Size_TX.
  ''' </summary>
  Public Sub SetWhere_Size_TX_IsNull()
    m_DataQuery.AddCriteria("Size_TX", String.Empty, _
                            "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Size_TX_IsNotNull()
    m_DataQuery.AddCriteria("Size_TX", String.Empty, _
                            "String", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' Equality on Unit_Price_NR. A zero price can't be matched here, because "0" or "0.00" is
  ''' skipped. For example, "9.99" passes IsNumeric, CDbl gives 9.99, and Unit_Price_NR = 9.99 is
  ''' added as a Decimal.
  ''' </summary>
  Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) _
              AndAlso IsNumeric(value) Then
      If CDbl(value) = 0 Then
      Else
        m_DataQuery.AddCriteria("Unit_Price_NR", CType(value, Decimal), _
           "Decimal", DataqueryOps._Equals)
      End If

    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Unit_Price_NR. "0" is accepted, so this setter, unlike Equals, can filter
  ''' against zero.
  ''' </summary>
  Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("Unit_Price_NR", value, _
                              "Decimal", DataqueryOps.GREATERTHAN)
    End If
  End Sub

  ''' <summary>
  ''' InQuery on Unit_Price_NR. The values stay as strings in the list.
  ''' </summary>
  Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Unit_Price_NR"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on Unit_Price_NR.
  ''' </summary>
  Public Sub SetWhere_Unit_Price_NR_IsNull()
    m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, _
                            "Decimal", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Unit_Price_NR_IsNotNull()
    m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, _
                            "Decimal", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' Equality on Old_Price_NR, with the same zero skip and overflow behaviour as the other numeric
  ''' Equals setters.
  ''' </summary>
  Public Sub SetWhere_Old_Price_NR_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) _
              AndAlso IsNumeric(value) Then
      If CDbl(value) = 0 Then
      Else
        m_DataQuery.AddCriteria("Old_Price_NR", CType(value, Decimal), _
           "Decimal", DataqueryOps._Equals)
      End If

    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Old_Price_NR, taking the raw numeric string.
  ''' </summary>
  Public Sub SetWhere_Old_Price_NR_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("Old_Price_NR", value, _
                              "Decimal", DataqueryOps.GREATERTHAN)
    End If
  End Sub

  ''' <summary>
  ''' InQuery on Old_Price_NR. The list must not be Nothing.
  ''' </summary>
  Public Sub SetWhere_Old_Price_NR_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Old_Price_NR"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on Old_Price_NR.
  ''' </summary>
  Public Sub SetWhere_Old_Price_NR_IsNull()
    m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, _
                            "Decimal", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Old_Price_NR_IsNotNull()
    m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, _
                            "Decimal", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' Equality on User_ID. Zero is skipped, and non-numeric text fails IsNumeric and adds nothing.
  ''' </summary>
  Public Sub SetWhere_User_ID_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) _
              AndAlso IsNumeric(value) Then
      If CDbl(value) = 0 Then
      Else
        m_DataQuery.AddCriteria("User_ID", CType(value, Decimal), _
           "Decimal", DataqueryOps._Equals)
      End If

    End If

  End Sub

  ''' <summary>
  ''' Greater-than on User_ID, with no zero skip.
  ''' </summary>
  Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("User_ID", value, _
                              "Decimal", DataqueryOps.GREATERTHAN)
    End If
  End Sub

  ''' <summary>
  ''' InQuery on User_ID, following the usual list rules.
  ''' </summary>
  Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "User_ID"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on User_ID.
  ''' </summary>
  Public Sub SetWhere_User_ID_IsNull()
    m_DataQuery.AddCriteria("User_ID", String.Empty, _
                            "Decimal", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_User_ID_IsNotNull()
    m_DataQuery.AddCriteria("User_ID", String.Empty, _
                            "Decimal", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' Equality on Users_UserID, a column separate from User_ID. It validates the same way and skips
  ''' zero.
  ''' </summary>
  Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) _
              AndAlso IsNumeric(value) Then
      If CDbl(value) = 0 Then
      Else
        m_DataQuery.AddCriteria("Users_UserID", CType(value, Decimal), _
           "Decimal", DataqueryOps._Equals)
      End If

    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Users_UserID, taking the raw numeric string.
  ''' </summary>
  Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsNumeric(value) Then
      m_DataQuery.AddCriteria("Users_UserID", value, _
                              "Decimal", DataqueryOps.GREATERTHAN)
    End If
  End Sub

  ''' <summary>
  ''' InQuery on Users_UserID. An empty list adds nothing.
  ''' </summary>
  Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Users_UserID"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on Users_UserID.
  ''' </summary>
  Public Sub SetWhere_Users_UserID_IsNull()
    m_DataQuery.AddCriteria("Users_UserID", String.Empty, _
                            "Decimal", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Users_UserID_IsNotNull()
    m_DataQuery.AddCriteria("Users_UserID", String.Empty, _
                            "Decimal", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' The username setters repeat the text pattern. Plain Equals omits the True flag.
  ''' </summary>
  Public Sub SetWhere_username_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("username", value, _
                              "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on username, with the True flag.
  ''' </summary>
  Public Sub SetWhere_username_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("username", value, _
                                "String", DataqueryOps.Contains, True)
    End If
  End Sub
  ''' <summary>
  ''' Starts-with on username, with the True flag.
  ''' </summary>
  Public Sub SetWhere_username_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("username", value, _
                               "String", _
                              DataqueryOps.STARTSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Ends-with on username, with the True flag.
  ''' </summary>
  Public Sub SetWhere_username_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("username", value, _
                               "String", _
                              DataqueryOps.ENDSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on username.
  ''' </summary>
  Public Sub SetWhere_username_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("username", value, _
                              "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' username dispatcher, with the same code table. "E", "" or Nothing all give plain equality.
  ''' </summary>
  Public Sub SetWhere_username(ByVal value As String, ByVal QueryOption As String)
    'C = Contains
    'SW = Starts With
    'EW = Ends With
    'E = equals
    If value IsNot Nothing AndAlso _
      Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("username", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("username", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("username", value, _
                                        "String", DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("username", value, _
                                  "String", DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("username", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' InQuery on username. A Nothing list throws when Count is read.
  ''' </summary>
  Public Sub SetWhere_username_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "username"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on username.
  ''' </summary>
  Public Sub SetWhere_username_IsNull()
    m_DataQuery.AddCriteria("username", String.Empty, _
                            "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_username_IsNotNull()
    m_DataQuery.AddCriteria("username", String.Empty, _
                            "String", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' Adds a DateTime equality on Sale_DT only when IsDate accepts the text. CType parses with the
  ''' current culture. Unlike the DateTrunc setter, no TruncDate flag is set.
  ''' </summary>
  Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsDate(value) Then
      m_DataQuery.AddCriteria("Sale_DT", CType(value, DateTime), _
                              "DateTime", DataqueryOps._Equals)
    End If

  End Sub

    ''' <summary>
    ''' Two-argument overload. It forwards with TruncDateField = True, so callers get truncation
    ''' unless they pick the three-argument form.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue is checked for blank. If both strings parse as dates, one BETWEEN criterion
    ''' is set up. If only StartValue parses, an equality on the start date is set up instead. If
    ''' StartValue is blank or not a date, nothing happens, whatever EndValue holds.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) is False, so a missing EndValue falls through to the single-date
            ' branch instead of throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Criteria here are made through m_DataQuery.NewQueryCriteria() and filled in a
                ' With block, rather than passed to AddCriteria.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Sale_DT"
                    .value = CType(StartValue, DateTime)
                    .Endvalue = CType(EndValue, DateTime)
                    .op = Global.GalriVik.DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Sale_DT"
                    .value = CType(StartValue, DateTime)
                    .op = Global.GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' Of the two branches, only this single-date one sets DataType explicitly.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Sale_DT with TruncDate always True, whatever time part the input has. Invalid or
    ''' blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) _
          AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Sale_DT"
                .value = CType(value, DateTime)
                .op = Global.GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a typed DateTime, so there is no parsing or blank check, and every call adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, _
                                "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Less-than on Sale_DT. Pairing it with SetWhere_Sale_DT_GreaterThan gives a two-criterion
    ''' bound, with no TruncDate flag set.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, _
                                "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null and not-null tests on Sale_DT, under the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, _
                                "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, _
                                "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

  ''' <summary>
  ''' The Dept_Name_TX setters repeat the text pattern for this column.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, _
                              "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Dept_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, _
                                "String", DataqueryOps.Contains, True)
    End If
  End Sub
  ''' <summary>
  ''' Starts-with on Dept_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, _
                               "String", _
                              DataqueryOps.STARTSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Ends-with on Dept_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, _
                               "String", _
                              DataqueryOps.ENDSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Dept_Name_TX.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Dept_Name_TX", value, _
                              "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Dept_Name_TX dispatcher. "C" adds contains, and an unknown code adds nothing.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
    'C = Contains
    'SW = Starts With
    'EW = Ends With
    'E = equals
    If value IsNot Nothing AndAlso _
      Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, _
                                        "String", DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, _
                                  "String", DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' InQuery on Dept_Name_TX, following the usual list rules.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Dept_Name_TX"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on Dept_Name_TX.
  ''' </summary>
  Public Sub SetWhere_Dept_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, _
                            "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Dept_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, _
                            "String", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' The Category_Name_TX setters repeat the text pattern. Blank input is ignored.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, _
                              "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on Category_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, _
                                "String", DataqueryOps.Contains, True)
    End If
  End Sub
  ''' <summary>
  ''' Starts-with on Category_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, _
                               "String", _
                              DataqueryOps.STARTSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Ends-with on Category_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, _
                               "String", _
                              DataqueryOps.ENDSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on Category_Name_TX.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Category_Name_TX", value, _
                              "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Category_Name_TX dispatcher, with the same codes and the same handling of an empty or Nothing
  ''' option.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
    'C = Contains
    'SW = Starts With
    'EW = Ends With
    'E = equals
    If value IsNot Nothing AndAlso _
      Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, _
                                        "String", DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, _
                                  "String", DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' InQuery on Category_Name_TX. An empty list adds nothing.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "Category_Name_TX"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on Category_Name_TX.
  ''' </summary>
  Public Sub SetWhere_Category_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, _
                            "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_Category_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, _
                            "String", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' AuditType is handled as a text column, with the same setters as the other string columns.
  ''' </summary>
  Public Sub SetWhere_AuditType_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("AuditType", value, _
                              "String", DataqueryOps._Equals)
    End If
  End Sub
  ''' <summary>
  ''' Contains on AuditType, with the True flag.
  ''' </summary>
  Public Sub SetWhere_AuditType_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("AuditType", value, _
                                "String", DataqueryOps.Contains, True)
    End If
  End Sub
  ''' <summary>
  ''' Starts-with on AuditType, with the True flag.
  ''' </summary>
  Public Sub SetWhere_AuditType_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("AuditType", value, _
                               "String", _
                              DataqueryOps.STARTSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Ends-with on AuditType, with the True flag.
  ''' </summary>
  Public Sub SetWhere_AuditType_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("AuditType", value, _
                               "String", _
                              DataqueryOps.ENDSWITH, True)
    End If
  End Sub
  ''' <summary>
  ''' Equality with the True flag on AuditType.
  ''' </summary>
  Public Sub SetWhere_AuditType_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("AuditType", value, _
                              "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' AuditType dispatcher. For example, "ENC" skips the first four branches and adds equality with
  ''' the True flag.
  ''' </summary>
  Public Sub SetWhere_AuditType(ByVal value As String, ByVal QueryOption As String)
    'C = Contains
    'SW = Starts With
    'EW = Ends With
    'E = equals
    If value IsNot Nothing AndAlso _
      Not String.IsNullOrEmpty(value.Trim) Then
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("AuditType", value, _
                                        "String", DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("AuditType", value, _
                                  "String", DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps._Equals, True)
      End If
    End If
  End Sub
  ''' <summary>
  ''' InQuery on AuditType. The list must not be Nothing.
  ''' </summary>
  Public Sub SetWhere_AuditType_IN_List(ByVal values As List(Of String))
    If values.Count > 0 Then
      Dim DqC As DataQueryCriteria = DataQuery.NewQueryCriteria
      DqC.colname = "AuditType"
      DqC.op = DataqueryOps.InQuery
      DqC.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Null and not-null tests on AuditType.
  ''' </summary>
  Public Sub SetWhere_AuditType_IsNull()
    m_DataQuery.AddCriteria("AuditType", String.Empty, _
                            "String", DataqueryOps.ISNULL)
  End Sub
  Public Sub SetWhere_AuditType_IsNotNull()
    m_DataQuery.AddCriteria("AuditType", String.Empty, _
                            "String", DataqueryOps.ISNOTNULL)
  End Sub

  ''' <summary>
  ''' DateTime equality on Trans_Complete_DT, guarded by IsDate, with no TruncDate flag.
  ''' </summary>
  Public Sub SetWhere_Trans_Complete_DT_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(value.Trim) _
      AndAlso IsDate(value) Then
      m_DataQuery.AddCriteria("Trans_Complete_DT", CType(value, DateTime), _
                              "DateTime", DataqueryOps._Equals)
    End If

  End Sub

    ''' <summary>
    ''' Forwards with TruncDateField = True, in the same way as the Sale_DT two-argument overload.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branching as the Sale_DT range. Both dates valid gives BETWEEN; only the start valid
    ''' gives equality on the start; a blank or invalid start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso _
    Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A blank or unparsable EndValue fails IsDate, sending the call to the single-date
            ' equality below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Trans_Complete_DT"
                    .value = CType(StartValue, DateTime)
                    .Endvalue = CType(EndValue, DateTime)
                    .op = Global.GalriVik.DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Trans_Complete_DT"
                    .value = CType(StartValue, DateTime)
                    .op = Global.GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Trans_Complete_DT with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) _
          AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Trans_Complete_DT"
                .value = CType(value, DateTime)
                .op = Global.GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Typed DateTime input, so every call adds a greater-than criterion without validation.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_Complete_DT", value, _
                                "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Typed DateTime less-than on Trans_Complete_DT. Every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_Complete_DT", value, _
                                "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null and not-null tests on Trans_Complete_DT, under the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, _
                                "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, _
                                "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

End Class
