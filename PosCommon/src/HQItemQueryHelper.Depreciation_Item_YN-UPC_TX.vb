' Narrows an item query by adding filter criteria to the inherited m_DataQuery, with one public
' method per column and match style. Each string-filter method skips Nothing, empty or
' all-whitespace input and otherwise passes the column name, the untrimmed value, a type label and
' a GalriVik.DataqueryOps operator to AddCriteria. The Dept_Num_ID methods first test the text
' with IsNumeric, and their Equals form also drops zero and converts the text to Decimal. The
' IN_List methods do not call AddCriteria; they get a DataQueryCriteria from
' DataQuery.NewQueryCriteria and set its column, operator and static value list. Every call that
' passes its guard works on the same m_DataQuery, so several SetWhere calls on one helper build up
' one set of criteria.
Partial Public Class HQItemQueryHelper
  Inherits GalriVik.BaseQueryHelper
#Region "Generated Depreciation_Item_YN methods"
  ''' <summary>
  ''' Takes no input and has no guard, so each call adds an ISNOTNULL criterion on
  ''' Depreciation_Item_YN, with String.Empty as the value and "String" as the type label.
  ''' </summary>
  Public Sub SetWhere_Depreciation_Item_YN_IsNotNull()

    Call m_DataQuery.AddCriteria("Depreciation_Item_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

  End Sub

#End Region

#Region "Generated Force_Shelf_Life_YN methods"
  ''' <summary>
  ''' Exact match on Force_Shelf_Life_YN. Unlike the other match methods it calls the four-argument
  ''' AddCriteria overload, so the fifth argument is whatever that overload supplies rather than an
  ''' explicit True or False.
  ''' </summary>
  Public Sub SetWhere_Force_Shelf_Life_YN_Equals(ByVal value As String)

    ' Skips Nothing, "" and whitespace-only text such as "   ". AndAlso short-circuits, so Trim is
    ' never called on Nothing. The trimmed text is only tested and never stored, so " Y" is sent
    ' with its leading space.
    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Substring match on the same column. Like StartsWith and EndsWith, it passes True as the fifth
  ''' AddCriteria argument.
  ''' </summary>
  Public Sub SetWhere_Force_Shelf_Life_YN_Contains(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End If

  End Sub

  ''' <summary>
  ''' Prefix match. It uses the same guard and trailing True as Contains, with the STARTSWITH
  ''' operator.
  ''' </summary>
  Public Sub SetWhere_Force_Shelf_Life_YN_StartsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End If

  End Sub

  ''' <summary>
  ''' Suffix match using the ENDSWITH operator. It has the same guard and trailing True as the other
  ''' pattern methods.
  ''' </summary>
  Public Sub SetWhere_Force_Shelf_Life_YN_EndsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End If

  End Sub

  ''' <summary>
  ''' Uses the same _Equals operator as the Equals method above and differs only in the explicit
  ''' True fifth argument. This is the same call that the "ENC" branch of the dispatcher makes.
  ''' </summary>
  Public Sub SetWhere_Force_Shelf_Life_YN_EqualsNoCase(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Chooses the operator from a QueryOption code: "C", "E", "SW", "EW" or "ENC". The codes are
  ''' compared as exact, case-sensitive strings, so "c" or "SW " match no branch, and the method
  ''' returns without adding a criterion.
  ''' </summary>
  Public Sub SetWhere_Force_Shelf_Life_YN(ByVal value As String, ByVal QueryOption As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      ' The value guard runs before the code is checked. A blank value therefore adds nothing,
      ' whatever QueryOption holds.
      If QueryOption = "C" Then
        Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, False)
      ElseIf QueryOption = "SW" Then
        Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Builds an IN criterion from a list of allowed values, such as {"Y", "N"}. A Nothing list
  ''' throws NullReferenceException on .Count. An empty list returns without creating any criterion.
  ''' </summary>
  Public Sub SetWhere_Force_Shelf_Life_YN_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then
      ' The criterion comes from Me.DataQuery.NewQueryCriteria, and its fields are set one by one
      ' afterwards. Unlike the single-value methods, no entry is trimmed or checked for blanks.
      Dim tmpCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      tmpCriteria.colname = "Force_Shelf_Life_YN"
      tmpCriteria.op = GalriVik.DataqueryOps.InQuery
      tmpCriteria.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Has no guard and takes no input, so every call adds an ISNULL criterion on Force_Shelf_Life_YN
  ''' with "String" as the type label.
  ''' </summary>
  Public Sub SetWhere_Force_Shelf_Life_YN_IsNull()

    Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

  End Sub

  ''' <summary>
  ''' Like the IsNull method, it adds its ISNOTNULL criterion on every call, with String.Empty as
  ''' the value.
  ''' </summary>
  Public Sub SetWhere_Force_Shelf_Life_YN_IsNotNull()

    Call m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

  End Sub

#End Region

#Region "Generated Force_Product_Life_YN methods"
  ''' <summary>
  ''' Force_Product_Life_YN gets the same whitespace guard and four-argument exact match as the
  ''' Force_Shelf_Life_YN version above.
  ''' </summary>
  Public Sub SetWhere_Force_Product_Life_YN_Equals(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Substring match with a trailing True. Blank input adds nothing.
  ''' </summary>
  Public Sub SetWhere_Force_Product_Life_YN_Contains(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End If

  End Sub

  Public Sub SetWhere_Force_Product_Life_YN_StartsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End If

  End Sub

  Public Sub SetWhere_Force_Product_Life_YN_EndsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End If

  End Sub

  ''' <summary>
  ''' Identical to the Equals method above except for the explicit True fifth argument.
  ''' </summary>
  Public Sub SetWhere_Force_Product_Life_YN_EqualsNoCase(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Codes for this column: "C" gives CONTAINS, "E" or "" gives _Equals with False, "SW" gives
  ''' STARTSWITH, "EW" gives ENDSWITH, and "ENC" gives _Equals with True. Any other code, including
  ''' Nothing, leaves the query unchanged.
  ''' </summary>
  Public Sub SetWhere_Force_Product_Life_YN(ByVal value As String, ByVal QueryOption As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, False)
      ElseIf QueryOption = "SW" Then
        Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Nothing throws at .Count, and zero entries create no criterion. Otherwise the list is handed
  ''' over as StaticInValues with the InQuery operator, as a new criterion obtained from
  ''' NewQueryCriteria.
  ''' </summary>
  Public Sub SetWhere_Force_Product_Life_YN_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then
      Dim tmpCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      tmpCriteria.colname = "Force_Product_Life_YN"
      tmpCriteria.op = GalriVik.DataqueryOps.InQuery
      tmpCriteria.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Adds ISNULL on Force_Product_Life_YN each time it is called. There is no input to validate.
  ''' </summary>
  Public Sub SetWhere_Force_Product_Life_YN_IsNull()

    Call m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

  End Sub

  Public Sub SetWhere_Force_Product_Life_YN_IsNotNull()

    Call m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

  End Sub

#End Region

#Region "Generated DeleteFromScale_YN methods"
  ''' <summary>
  ''' Exact match on DeleteFromScale_YN through the four-argument overload. Nothing or
  ''' whitespace-only input is ignored.
  ''' </summary>
  Public Sub SetWhere_DeleteFromScale_YN_Equals(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

  Public Sub SetWhere_DeleteFromScale_YN_Contains(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End If

  End Sub

  ''' <summary>
  ''' Prefix match with an explicit True. The value passes through untrimmed.
  ''' </summary>
  Public Sub SetWhere_DeleteFromScale_YN_StartsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End If

  End Sub

  Public Sub SetWhere_DeleteFromScale_YN_EndsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End If

  End Sub

  Public Sub SetWhere_DeleteFromScale_YN_EqualsNoCase(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Works the same way as the other dispatchers: the value guard comes first, and then the first
  ''' matching code wins. For example, ("Y", "SW") adds STARTSWITH with True, while ("Y", "X") adds
  ''' nothing.
  ''' </summary>
  Public Sub SetWhere_DeleteFromScale_YN(ByVal value As String, ByVal QueryOption As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals, False)
      ElseIf QueryOption = "SW" Then
        Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' The values are not validated. A list such as {"Y", ""} is assigned as given once Count is
  ''' above zero.
  ''' </summary>
  Public Sub SetWhere_DeleteFromScale_YN_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then
      Dim tmpCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      tmpCriteria.colname = "DeleteFromScale_YN"
      tmpCriteria.op = GalriVik.DataqueryOps.InQuery
      tmpCriteria.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Unconditional ISNULL criterion on DeleteFromScale_YN.
  ''' </summary>
  Public Sub SetWhere_DeleteFromScale_YN_IsNull()

    Call m_DataQuery.AddCriteria("DeleteFromScale_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

  End Sub

  Public Sub SetWhere_DeleteFromScale_YN_IsNotNull()

    Call m_DataQuery.AddCriteria("DeleteFromScale_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

  End Sub

#End Region

#Region "Generated Dont_Send_Nutrifacts_YN methods"
  ''' <summary>
  ''' Exact match on Dont_Send_Nutrifacts_YN. Blank or Nothing input is skipped, and other input is
  ''' passed without trimming.
  ''' </summary>
  Public Sub SetWhere_Dont_Send_Nutrifacts_YN_Equals(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

  Public Sub SetWhere_Dont_Send_Nutrifacts_YN_Contains(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End If

  End Sub

  Public Sub SetWhere_Dont_Send_Nutrifacts_YN_StartsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End If

  End Sub

  Public Sub SetWhere_Dont_Send_Nutrifacts_YN_EndsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End If

  End Sub

  ''' <summary>
  ''' The True fifth argument is the only difference from the Equals method for this column.
  ''' </summary>
  Public Sub SetWhere_Dont_Send_Nutrifacts_YN_EqualsNoCase(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' ("N", "") and ("N", "E") both take the second branch and add _Equals with False. ("N", "ENC")
  ''' adds _Equals with True.
  ''' </summary>
  Public Sub SetWhere_Dont_Send_Nutrifacts_YN(ByVal value As String, ByVal QueryOption As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps._Equals, False)
      ElseIf QueryOption = "SW" Then
        Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Throws on a Nothing list and does nothing for an empty one. Otherwise it fills a new criterion
  ''' from NewQueryCriteria with InQuery on Dont_Send_Nutrifacts_YN.
  ''' </summary>
  Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then
      Dim tmpCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      tmpCriteria.colname = "Dont_Send_Nutrifacts_YN"
      tmpCriteria.op = GalriVik.DataqueryOps.InQuery
      tmpCriteria.StaticInValues = values
    End If

  End Sub

  Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IsNull()

    Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

  End Sub

  ''' <summary>
  ''' Adds ISNOTNULL on every call, with "String" as the type label.
  ''' </summary>
  Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IsNotNull()

    Call m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

  End Sub

#End Region

#Region "Generated Dept_Num_ID methods"
  ''' <summary>
  ''' Adds a criterion only for numeric, non-zero text. For "12", IsNumeric passes, CDbl gives 12,
  ''' and CDec("12") = 12D is sent with the "Decimal" label. For "0" or "0.00", CDbl gives 0 and the
  ''' input is skipped. "abc" fails IsNumeric and is skipped.
  ''' </summary>
  Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      ' IsNumeric is checked before CDbl and CDec, because both conversions throw
      ' InvalidCastException on non-numeric text.
      If IsNumeric(value) Then
        ' Zero is treated as "no filter", so this method cannot select rows whose Dept_Num_ID is
        ' 0. A negative value such as "-5" is non-zero and is sent as -5D.
        If CDbl(value) <> 0 Then
          Call m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Unlike Equals, this method accepts zero, so "0" adds a greater-than-zero test. The text is
  ''' sent unconverted as the value, labelled "Decimal", and non-numeric text is skipped.
  ''' </summary>
  Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If IsNumeric(value) Then
        Call m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
      End If
    End If

  End Sub

  ''' <summary>
  ''' The list entries stay strings in StaticInValues. Unlike the Equals and GreaterThan methods in
  ''' this region, nothing checks them with IsNumeric.
  ''' </summary>
  Public Sub SetWhere_Dept_Num_ID_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then
      Dim tmpCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      tmpCriteria.colname = "Dept_Num_ID"
      tmpCriteria.op = GalriVik.DataqueryOps.InQuery
      tmpCriteria.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Uses the "Decimal" type label, where the null tests on the _YN and _TX columns use "String".
  ''' </summary>
  Public Sub SetWhere_Dept_Num_ID_IsNull()

    Call m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)

  End Sub

  ''' <summary>
  ''' Has no guard and adds ISNOTNULL on Dept_Num_ID with the "Decimal" label each time.
  ''' </summary>
  Public Sub SetWhere_Dept_Num_ID_IsNotNull()

    Call m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)

  End Sub

#End Region

#Region "Generated CalculateQtyFromPrice_YN methods"
  ''' <summary>
  ''' Exact match on CalculateQtyFromPrice_YN through the four-argument overload, with the usual
  ''' guard against blank input.
  ''' </summary>
  Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

  Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End If

  End Sub

  Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End If

  End Sub

  ''' <summary>
  ''' Suffix match with True. Whitespace-only input adds nothing.
  ''' </summary>
  Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End If

  End Sub

  Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' The value is checked before the code. ("", "C") adds nothing, and ("Y", "C") adds CONTAINS
  ''' with True.
  ''' </summary>
  Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps._Equals, False)
      ElseIf QueryOption = "SW" Then
        Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' A Nothing list throws NullReferenceException. An empty list is a no-op. Otherwise the list
  ''' goes into an InQuery criterion for CalculateQtyFromPrice_YN.
  ''' </summary>
  Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then
      Dim tmpCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      tmpCriteria.colname = "CalculateQtyFromPrice_YN"
      tmpCriteria.op = GalriVik.DataqueryOps.InQuery
      tmpCriteria.StaticInValues = values
    End If

  End Sub

  Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()

    Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

  End Sub

  ''' <summary>
  ''' Unconditional ISNOTNULL criterion on this column.
  ''' </summary>
  Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()

    Call m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

  End Sub

#End Region

#Region "Generated SendSpecialPrices_YN methods"
  ''' <summary>
  ''' Exact match on SendSpecialPrices_YN. Only the Trim result is tested, so "Y " is sent with its
  ''' trailing space.
  ''' </summary>
  Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

  Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End If

  End Sub

  Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End If

  End Sub

  Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End If

  End Sub

  ''' <summary>
  ''' Exact match with an explicit True, the same call the "ENC" code makes below.
  ''' </summary>
  Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Unknown codes fall through every branch without adding a criterion, and no error is raised.
  ''' </summary>
  Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps._Equals, False)
      ElseIf QueryOption = "SW" Then
        Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' An IN filter on SendSpecialPrices_YN, built through NewQueryCriteria. It applies only when the
  ''' list has at least one entry.
  ''' </summary>
  Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then
      Dim tmpCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      tmpCriteria.colname = "SendSpecialPrices_YN"
      tmpCriteria.op = GalriVik.DataqueryOps.InQuery
      tmpCriteria.StaticInValues = values
    End If

  End Sub

  ''' <summary>
  ''' Adds ISNULL on every call, with String.Empty as the value.
  ''' </summary>
  Public Sub SetWhere_SendSpecialPrices_YN_IsNull()

    Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

  End Sub

  Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()

    Call m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

  End Sub

#End Region

#Region "Generated Store_Name_TX methods"
  ''' <summary>
  ''' Store_Name_TX is free text, so untrimmed input matters most here: " Main St" is sent with its
  ''' leading space through the four-argument exact-match overload.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Substring match with True. A whitespace-only search such as "  " is skipped rather than sent.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End If

  End Sub

  Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End If

  End Sub

  Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End If

  End Sub

  ''' <summary>
  ''' Differs from the Equals method for this column only in passing True explicitly.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Uses the same code table as the other string columns, so a search form that sends "" here gets
  ''' _Equals with False, not the "ENC" call.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, False)
      ElseIf QueryOption = "SW" Then
        Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
      ElseIf QueryOption = "EW" Then
        Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Call m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' The names go into StaticInValues exactly as given, with no trimming. A Nothing list throws at
  ''' .Count.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))

    If values.Count > 0 Then
      Dim tmpCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      tmpCriteria.colname = "Store_Name_TX"
      tmpCriteria.op = GalriVik.DataqueryOps.InQuery
      tmpCriteria.StaticInValues = values
    End If

  End Sub

  Public Sub SetWhere_Store_Name_TX_IsNull()

    Call m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

  End Sub

  ''' <summary>
  ''' Adds ISNOTNULL on Store_Name_TX on every call. It is not affected by any value guard.
  ''' </summary>
  Public Sub SetWhere_Store_Name_TX_IsNotNull()

    Call m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

  End Sub

#End Region

#Region "Generated UPC_TX methods"
  ''' <summary>
  ''' Exact match on UPC_TX through the four-argument overload. A code typed with surrounding spaces
  ''' keeps them, since only the trimmed copy is tested for emptiness.
  ''' </summary>
  Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)

    If (value IsNot Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Call m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End If

  End Sub

#End Region

End Class
