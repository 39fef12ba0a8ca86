' Adds filter criteria on the text columns of a scale-items view to a query held by the base
' helper, with one small method per column and comparison. Each filter call appends a criterion to
' m_DataQuery through AddCriteria, so several calls combine in the one shared query, and calling
' the same method twice appends the criterion twice. Value-taking methods do nothing when the
' value is Nothing, empty or only whitespace, while the IsNull and IsNotNull methods take no value
' and always add a criterion. The two-argument methods turn a short option code into an operator,
' and the IN_List methods build a criteria object from MyBase.DataQuery instead of calling
' AddCriteria.
Partial Public Class V_ScaleItemsQueryHelper
    Inherits GalriVik.BaseQueryHelper


    ''' <summary>
    ''' Chooses the operator from QueryOption: "C" gives contains, "E" or empty gives equals without
    ''' the trailing True flag, "SW" gives starts-with, "EW" gives ends-with, and "ENC" gives equals
    ''' with True. The trim is only used for the blank test, and the untrimmed value is what gets
    ''' passed on, so " abc " is matched with its spaces. Any other code, such as "X", adds nothing
    ''' and raises no error.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String,ByVal QueryOption As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
     ' The codes are compared exactly, so "c" does not select contains. A Nothing QueryOption
     ' compares equal to String.Empty under VB string rules, so it takes the equals branch.
     If QueryOption = "C" Then
 m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   'Equals
  ElseIf (QueryOption = "E" Or QueryOption = String.Empty)  Then
 m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
  ElseIf (QueryOption = "SW")  Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  ElseIf (QueryOption = "EW")  Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   'Equals Not Case-sensitive
  ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty)  Then
            ' An empty QueryOption has already been taken by the "E" branch above, so this branch
            ' is reached only for the literal "ENC".
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
      End If
        End Sub

    ''' <summary>
    ''' Builds an IN criterion from MyBase.DataQuery.NewQueryCriteria instead of AddCriteria, then
    ''' sets its column, operator and the caller's list. values must not be Nothing, because Count
    ''' is read before any other check. An empty list leaves the query unchanged. Unlike the
    ''' single-value setters, the items themselves are not checked for blanks.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
        Dim newCrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        newCrit.colname= "Image_Url_TX"
        newCrit.op = GalriVik.DataqueryOps.InQuery
        newCrit.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Takes no input, so every call adds a null test for Image_Url_TX. A call alongside
    ''' SetWhere_Image_Url_TX_IsNotNull puts both criteria into the query.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
          m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of the IsNull method for the same column. It has no guard either, so it always
    ''' appends a criterion.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNotNull()
          m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equals without the trailing True flag, which is the same call the "E" option of
    ''' SetWhere_Tax_YN makes. Blank or Nothing input is ignored, so an unfilled search field adds
    ''' no filter.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)

                End If
        End Sub

    ''' <summary>
    ''' Passes True as the last argument, as all the contains, starts-with and ends-with calls in
    ''' this class do. Calling it gives the same result as SetWhere_Tax_YN(value, "C").
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

                End If
        End Sub

    ''' <summary>
    ''' Same call as SetWhere_Tax_YN(value, "SW"). A whitespace-only value such as "  " fails the
    ''' trimmed check and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Same call as SetWhere_Tax_YN(value, "EW"). The value is passed on untrimmed.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Differs from SetWhere_Tax_YN_Equals only by the trailing True, the flag that the "ENC"
    ''' branch's own comment marks as not case-sensitive.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

                End If
        End Sub

    ''' <summary>
    ''' Works like the Image_Url_TX dispatcher, but on Tax_YN. For example, ("Y", "") takes the "E"
    ''' branch and adds a plain equals, ("y", "ENC") adds equals with True, and ("Y", "Z") matches
    ''' no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String,ByVal QueryOption As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
     If QueryOption = "C" Then
 m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
   'Equals
  ElseIf (QueryOption = "E" Or QueryOption = String.Empty)  Then
 m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
  ElseIf (QueryOption = "SW")  Then
 m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  ElseIf (QueryOption = "EW")  Then
 m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   'Equals Not Case-sensitive
  ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty)  Then
          ' Reached only for "ENC", because an empty code is caught by the "E" test first.
          m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If 
      End If 
        End Sub

    ''' <summary>
    ''' values must not be Nothing, since Count is read first. An empty list adds no IN criterion
    ''' for Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
        Dim newCrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        newCrit.colname= "Tax_YN"
        newCrit.op = GalriVik.DataqueryOps.InQuery
        newCrit.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Always appends a null test, because there is no input to check.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
          m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always appends a not-null test for Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNotNull()
          m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on Fract_YN without the True flag. A Nothing, empty or whitespace value leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)

                End If
        End Sub

    ''' <summary>
    ''' Contains on Fract_YN with True. It gives the same result as SetWhere_Fract_YN(value, "C").
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

                End If
        End Sub

    ''' <summary>
    ''' Starts-with on Fract_YN, the same as the "SW" option.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Ends-with on Fract_YN, the same as the "EW" option. The value is not trimmed before it is
    ''' used.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Equals with True, the same as the "ENC" option of SetWhere_Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

                End If
        End Sub

    ''' <summary>
    ''' Option codes map as in the other dispatchers. For example, ("N", "E") and ("N", "") both add
    ''' the plain equals, while ("N", Nothing) also reaches it because Nothing equals String.Empty
    ''' in VB comparisons.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String,ByVal QueryOption As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
     If QueryOption = "C" Then
 m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
   'Equals
  ElseIf (QueryOption = "E" Or QueryOption = String.Empty)  Then
 m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
  ElseIf (QueryOption = "SW")  Then
 m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  ElseIf (QueryOption = "EW")  Then
 m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   'Equals Not Case-sensitive
  ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty)  Then
          m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If 
      End If 
        End Sub

    ''' <summary>
    ''' Builds the IN criterion through NewQueryCriteria. A Nothing list throws on Count, and an
    ''' empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
        Dim newCrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        newCrit.colname= "Fract_YN"
        newCrit.op = GalriVik.DataqueryOps.InQuery
        newCrit.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' No guard, so each call adds another null test on Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
          m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' No guard, so each call adds another not-null test on Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNotNull()
          m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on Prompt_For_Price_YN. Blank input is skipped, so callers can pass a form
    ''' field straight in.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)

                End If
        End Sub

    ''' <summary>
    ''' Contains with the True flag, the same call as the "C" option.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

                End If
        End Sub

    ''' <summary>
    ''' Starts-with with the True flag, the same call as the "SW" option.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Ends-with with the True flag, the same call as the "EW" option.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Equals with True, as the "ENC" branch does. Only the flag separates it from the _Equals
    ''' variant above.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

                End If
        End Sub

    ''' <summary>
    ''' Unknown codes fall through every branch, so a misspelt option such as "SWX" silently applies
    ''' no filter on Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String,ByVal QueryOption As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
     If QueryOption = "C" Then
 m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
   'Equals
  ElseIf (QueryOption = "E" Or QueryOption = String.Empty)  Then
 m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
  ElseIf (QueryOption = "SW")  Then
 m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  ElseIf (QueryOption = "EW")  Then
 m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   'Equals Not Case-sensitive
  ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty)  Then
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If 
      End If 
        End Sub

    ''' <summary>
    ''' The list is used only when it has at least one item. Passing Nothing raises an exception
    ''' instead of being skipped.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
        Dim newCrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        newCrit.colname= "Prompt_For_Price_YN"
        newCrit.op = GalriVik.DataqueryOps.InQuery
        newCrit.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Appends a null test on Prompt_For_Price_YN on every call.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Appends a not-null test on Prompt_For_Price_YN on every call.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
          m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equals on POS_Discountable_YN without the True flag, matching the "E" option. Nothing or a
    ''' blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)

                End If
        End Sub

    ''' <summary>
    ''' Contains on POS_Discountable_YN with True, matching the "C" option.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

                End If
        End Sub

    ''' <summary>
    ''' Starts-with with True. A value of "  Y" passes the blank check and is used with its leading
    ''' spaces.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Ends-with with True, matching the "EW" option.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Equals with True, matching the "ENC" option.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

                End If
        End Sub

    ''' <summary>
    ''' The value check runs before the option is looked at, so a blank value adds nothing whatever
    ''' the code is.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String,ByVal QueryOption As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
     If QueryOption = "C" Then
 m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
   'Equals
  ElseIf (QueryOption = "E" Or QueryOption = String.Empty)  Then
 m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
  ElseIf (QueryOption = "SW")  Then
 m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  ElseIf (QueryOption = "EW")  Then
 m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   'Equals Not Case-sensitive
  ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty)  Then
          m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If 
      End If 
        End Sub

    ''' <summary>
    ''' Assigns column, operator and values on a criteria object from MyBase.DataQuery. An empty
    ''' list adds no criterion, and a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
        Dim newCrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        newCrit.colname= "POS_Discountable_YN"
        newCrit.op = GalriVik.DataqueryOps.InQuery
        newCrit.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional null test on POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
          m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
          m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on Variable_Weight_YN. Repeated calls append repeated criteria rather than
    ''' replacing the earlier one.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)

                End If
        End Sub

    ''' <summary>
    ''' Contains with True, the same call as the "C" option.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

                End If
        End Sub

    ''' <summary>
    ''' Starts-with with True, the same call as the "SW" option.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Ends-with with True, the same call as the "EW" option.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Equals with True, the same call as the "ENC" option.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

                End If
        End Sub

    ''' <summary>
    ''' For example, ("Y", "C") adds contains, and ("Y", "c") adds nothing, because the codes are
    ''' compared exactly and case counts.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String,ByVal QueryOption As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
     If QueryOption = "C" Then
 m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
   'Equals
  ElseIf (QueryOption = "E" Or QueryOption = String.Empty)  Then
 m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
  ElseIf (QueryOption = "SW")  Then
 m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  ElseIf (QueryOption = "EW")  Then
 m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   'Equals Not Case-sensitive
  ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty)  Then
          m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If 
      End If 
        End Sub

    ''' <summary>
    ''' Needs a non-Nothing list. Zero items means no IN criterion is created for
    ''' Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
        Dim newCrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        newCrit.colname= "Variable_Weight_YN"
        newCrit.op = GalriVik.DataqueryOps.InQuery
        newCrit.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Always appends a null test on Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
          m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always appends a not-null test on Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
          m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on Food_Stamps_YN. The blank guard means "" and Nothing both leave the query as
    ''' it was.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)

                End If
        End Sub

    ''' <summary>
    ''' Contains on Food_Stamps_YN with True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

                End If
        End Sub

    ''' <summary>
    ''' Starts-with on Food_Stamps_YN with True, as the "SW" branch does.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Ends-with on Food_Stamps_YN with True, as the "EW" branch does.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Equals with True, as the "ENC" branch does.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

                End If
        End Sub

    ''' <summary>
    ''' Dispatches like the other two-argument setters. An empty or Nothing code gives the plain
    ''' equals, and only "ENC" gives equals with True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String,ByVal QueryOption As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
     If QueryOption = "C" Then
 m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
   'Equals
  ElseIf (QueryOption = "E" Or QueryOption = String.Empty)  Then
 m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
  ElseIf (QueryOption = "SW")  Then
 m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  ElseIf (QueryOption = "EW")  Then
 m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   'Equals Not Case-sensitive
  ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty)  Then
          m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If 
      End If 
        End Sub

    ''' <summary>
    ''' Count is read before anything else, so values must not be Nothing. Empty lists are skipped.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
        Dim newCrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        newCrit.colname= "Food_Stamps_YN"
        newCrit.op = GalriVik.DataqueryOps.InQuery
        newCrit.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Appends a null test on Food_Stamps_YN with no input check.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
          m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Appends a not-null test on Food_Stamps_YN with no input check.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
          m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on Rain_Check_YN, the same call as the "E" option. Blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)

                End If
        End Sub

    ''' <summary>
    ''' Contains with True on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

                End If
        End Sub

    ''' <summary>
    ''' Starts-with with True on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Ends-with with True on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                End If
        End Sub

    ''' <summary>
    ''' Equals with True on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

                End If
        End Sub

    ''' <summary>
    ''' Any code outside C, E, SW, EW and ENC, apart from empty, adds no criterion on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String,ByVal QueryOption As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
     If QueryOption = "C" Then
 m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
   'Equals
  ElseIf (QueryOption = "E" Or QueryOption = String.Empty)  Then
 m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
  ElseIf (QueryOption = "SW")  Then
 m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
  ElseIf (QueryOption = "EW")  Then
 m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   'Equals Not Case-sensitive
  ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty)  Then
          m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If 
      End If 
        End Sub

    ''' <summary>
    ''' Skips empty lists and throws on Nothing, as the other IN_List setters do.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
        Dim newCrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        newCrit.colname= "Rain_Check_YN"
        newCrit.op = GalriVik.DataqueryOps.InQuery
        newCrit.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional null test on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
          m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNotNull()
          m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equals on Creat_BY without the True flag. A Nothing or whitespace value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

                End If
        End Sub

    ''' <summary>
    ''' Contains on Creat_BY with True. The untrimmed value is what gets matched.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

                End If
        End Sub

    ''' <summary>
    ''' Starts-with on Creat_BY with True. A blank value is skipped, like in every other
    ''' value-taking setter here.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
     If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()))	
          m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                End If
        End Sub

End Class
