Imports Newtonsoft.Json
Imports GalriVik

Partial Public Class V_ScaleItemsWithAllPricesQueryHelper
  Inherits BaseQueryHelper


#Region " SetWhere_XXX methods "

  ''' <summary>
  ''' Use this method to Query on Column: Label_Format_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Label_Format_TX_EndsWith(ByVal value As String)
    ' Null, empty and whitespace-only input adds no criterion. The value is passed untrimmed, so "
    ' A" keeps its leading space in the match.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Label_Format_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Label_Format_TX_EqualsNoCase(ByVal value As String)
    ' EqualsNoCase passes DataqueryOps._Equals with the trailing True flag. That flag is the only
    ' difference from a plain Equals call.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Label_Format_TX 
  ''' </summary>
  ''' <param name="value"></param>
  ''' <param name="QueryOption">Query Op String,
  ''' Letters or number, are case-sensitive
  ''' E or (Empty String) to filter records "Equals"
  ''' SW to filter records "StartsWith"
  ''' EW to filter records "EndsWith"
  ''' C to filter records "Contains" 
  ''' ENC to filter records "EqualsNoCase" 
  ''' </param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)

    ' A Nothing, empty or whitespace-only value leaves the query unchanged whatever QueryOption
    ' holds.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' QueryOption is compared with the VB "=" operator, under which Nothing equals String.Empty,
      ' so Nothing takes the Equals branch. An unrecognised code such as "c" or "X" matches no
      ' branch and adds nothing, without raising an error.
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        ' Plain Equals is the only match here sent without the trailing True flag.
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If

  End Sub
  ''' <summary>
  ''' Use for IN Queries: Label_Format_TX 
  ''' This method adds a new Criteria
  ''' </summary>  
	''' <param name="values"></param>
	''' <remarks></remarks>
  Public Sub SetWhere_Label_Format_TX_IN_List(ByVal values As List(Of String))
    ' values must not be Nothing, because Count is read with no check. An empty list returns
    ' without building anything.
    If values.Count > 0 Then
      Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Label_Format_TX"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Takes no input and adds a criterion on every call, with no guard like the one in the
  ''' value-taking methods.
  ''' </summary>
  Public Sub SetWhere_Label_Format_TX_IsNull()
    m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Label_Format_TX_IsNotNull()
    m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub


  ''' <summary>
  ''' Use this method to Query on Column: Force_Tare_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Tare_YN_Equals(ByVal value As String)
    ' Whitespace-only input such as "  " is skipped. "Y " passes the guard and is sent with its
    ' trailing space.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' This is the only single-purpose method for this column that omits the trailing True flag.
      m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Tare_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Tare_YN_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the last argument.
      m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Tare_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Tare_YN_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Tare_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Tare_YN_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Tare_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(ByVal value As String)
    ' Same operator as SetWhere_Force_Tare_YN_Equals, but with the True flag, which makes it the
    ' ENC form.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Tare_YN 
  ''' </summary>
  ''' <param name="value"></param>
  ''' <param name="QueryOption">Query Op String,
  ''' Letters or number, are case-sensitive
  ''' E or (Empty String) to filter records "Equals"
  ''' SW to filter records "StartsWith"
  ''' EW to filter records "EndsWith"
  ''' C to filter records "Contains" 
  ''' ENC to filter records "EqualsNoCase" 
  ''' </param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Tare_YN(ByVal value As String, ByVal QueryOption As String)

    ' The guard covers every branch below, so a blank value with any QueryOption adds nothing.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' The codes are tested in the order C, E, SW, EW, ENC. Each call adds at most one criterion.
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
      End If
    End If

  End Sub
  ''' <summary>
  ''' Use for IN Queries: Force_Tare_YN 
  ''' This method adds a new Criteria
  ''' </summary>  
	''' <param name="values"></param>
	''' <remarks></remarks>
  Public Sub SetWhere_Force_Tare_YN_IN_List(ByVal values As List(Of String))
    ' Reading Count on a Nothing list throws. An empty list returns without creating a criterion.
    If values.Count > 0 Then
      Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Force_Tare_YN"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Always adds the criterion, as there is no input to check.
  ''' </summary>
  Public Sub SetWhere_Force_Tare_YN_IsNull()
    m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Force_Tare_YN_IsNotNull()
    m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub


  ''' <summary>
  ''' Use this method to Query on Column: Product_Group_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Product_Group_TX_Equals(ByVal value As String)
    ' Skips Nothing and blank input. A value with surrounding spaces passes through unchanged, for
    ' example " Deli".
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' Equals is sent without the trailing True flag. SetWhere_Product_Group_TX_EqualsNoCase
      ' differs only by adding it.
      m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Product_Group_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Product_Group_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Product_Group_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Product_Group_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Product_Group_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Product_Group_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Product_Group_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Product_Group_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Product_Group_TX 
  ''' </summary>
  ''' <param name="value"></param>
  ''' <param name="QueryOption">Query Op String,
  ''' Letters or number, are case-sensitive
  ''' E or (Empty String) to filter records "Equals"
  ''' SW to filter records "StartsWith"
  ''' EW to filter records "EndsWith"
  ''' C to filter records "Contains" 
  ''' ENC to filter records "EqualsNoCase" 
  ''' </param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Product_Group_TX(ByVal value As String, ByVal QueryOption As String)

    ' Blank or Nothing value: no criterion, whatever the option code.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' The option codes are case-sensitive under the default binary comparison. "sw" matches none
      ' of them and is silently ignored.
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
  ''' Use for IN Queries: Product_Group_TX 
  ''' This method adds a new Criteria
  ''' </summary>  
	''' <param name="values"></param>
	''' <remarks></remarks>
  Public Sub SetWhere_Product_Group_TX_IN_List(ByVal values As List(Of String))
    ' Needs a non-Nothing list. Zero items returns at once.
    If values.Count > 0 Then
      Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Product_Group_TX"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Unconditional: every call adds a criterion.
  ''' </summary>
  Public Sub SetWhere_Product_Group_TX_IsNull()
    m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Product_Group_TX_IsNotNull()
    m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub


  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Name_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Name_TX_Equals(ByVal value As String)
    ' Trims only for the emptiness test. The original value, spaces included, is what reaches
    ' AddCriteria.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Name_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Name_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Name_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Name_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Name_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' EqualsNoCase maps to DataqueryOps._Equals plus the True flag. DataqueryOps has no separate
      ' no-case member in use here.
      m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Name_TX 
  ''' </summary>
  ''' <param name="value"></param>
  ''' <param name="QueryOption">Query Op String,
  ''' Letters or number, are case-sensitive
  ''' E or (Empty String) to filter records "Equals"
  ''' SW to filter records "StartsWith"
  ''' EW to filter records "EndsWith"
  ''' C to filter records "Contains" 
  ''' ENC to filter records "EqualsNoCase" 
  ''' </param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Name_TX(ByVal value As String, ByVal QueryOption As String)

    ' A whitespace-only value such as "   " counts as empty and is skipped.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' One criterion at most per call. An unknown code adds none and raises no error.
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If

  End Sub
  ''' <summary>
  ''' Use for IN Queries: Serving_Size_Name_TX 
  ''' This method adds a new Criteria
  ''' </summary>  
	''' <param name="values"></param>
	''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Name_TX_IN_List(ByVal values As List(Of String))
    ' values must be non-Nothing. Count is the first member read.
    If values.Count > 0 Then
      Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Serving_Size_Name_TX"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Takes no value, so it adds a criterion on every call.
  ''' </summary>
  Public Sub SetWhere_Serving_Size_Name_TX_IsNull()
    m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Serving_Size_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub


  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Per_Container_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Per_Container_TX_Equals(ByVal value As String)
    ' Skips Nothing and blank input. " 2 " passes and is sent with its spaces.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' Unflagged Equals. The EqualsNoCase method for this column differs only in passing True.
      m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Per_Container_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Per_Container_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Per_Container_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Per_Container_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Per_Container_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Per_Container_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Per_Container_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Per_Container_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Serving_Size_Per_Container_TX 
  ''' </summary>
  ''' <param name="value"></param>
  ''' <param name="QueryOption">Query Op String,
  ''' Letters or number, are case-sensitive
  ''' E or (Empty String) to filter records "Equals"
  ''' SW to filter records "StartsWith"
  ''' EW to filter records "EndsWith"
  ''' C to filter records "Contains" 
  ''' ENC to filter records "EqualsNoCase" 
  ''' </param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Per_Container_TX(ByVal value As String, ByVal QueryOption As String)

    ' Blank input adds nothing, whichever QueryOption is given.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' Branch order matters for the empty code: E is tested before ENC, so "" always means the
      ' unflagged Equals.
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If

  End Sub
  ''' <summary>
  ''' Use for IN Queries: Serving_Size_Per_Container_TX 
  ''' This method adds a new Criteria
  ''' </summary>  
	''' <param name="values"></param>
	''' <remarks></remarks>
  Public Sub SetWhere_Serving_Size_Per_Container_TX_IN_List(ByVal values As List(Of String))
    ' Throws on a Nothing list. Returns at once on an empty one.
    If values.Count > 0 Then
      Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Serving_Size_Per_Container_TX"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' No guard. Each call adds a criterion.
  ''' </summary>
  Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNull()
    m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNotNull()
    m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub


  ''' <summary>
  ''' Use this method to Query on Column: Label_Format2_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Label_Format2_TX_Equals(ByVal value As String)
    ' Whitespace-only input is skipped. Padded input is passed untrimmed.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' Plain Equals without the True flag, unlike the Contains, StartsWith, EndsWith and
      ' EqualsNoCase methods below.
      m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Label_Format2_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Label_Format2_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Label_Format2_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Label_Format2_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Label_Format2_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Label_Format2_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Label_Format2_TX
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Label_Format2_TX_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Label_Format2_TX 
  ''' </summary>
  ''' <param name="value"></param>
  ''' <param name="QueryOption">Query Op String,
  ''' Letters or number, are case-sensitive
  ''' E or (Empty String) to filter records "Equals"
  ''' SW to filter records "StartsWith"
  ''' EW to filter records "EndsWith"
  ''' C to filter records "Contains" 
  ''' ENC to filter records "EqualsNoCase" 
  ''' </param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Label_Format2_TX(ByVal value As String, ByVal QueryOption As String)

    ' Nothing or blank value: no criterion for any option code.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' Codes must match exactly, for example "C" and not "c". Any other code adds nothing.
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals, True)
      End If
    End If

  End Sub
  ''' <summary>
  ''' Use for IN Queries: Label_Format2_TX 
  ''' This method adds a new Criteria
  ''' </summary>  
	''' <param name="values"></param>
	''' <remarks></remarks>
  Public Sub SetWhere_Label_Format2_TX_IN_List(ByVal values As List(Of String))
    ' A Nothing list throws on Count. An empty list returns without building a criterion.
    If values.Count > 0 Then
      Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Label_Format2_TX"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Unconditional. There is no input to validate.
  ''' </summary>
  Public Sub SetWhere_Label_Format2_TX_IsNull()
    m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Label_Format2_TX_IsNotNull()
    m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub


  ''' <summary>
  ''' Use this method to Query on Column: Force_Product_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Product_Life_YN_Equals(ByVal value As String)
    ' Blank or whitespace-only input is ignored. "N " passes and keeps its space.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' Equals without the trailing flag. SetWhere_Force_Product_Life_YN_EqualsNoCase adds True to
      ' the same call.
      m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Product_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Product_Life_YN_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Product_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Product_Life_YN_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Product_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Product_Life_YN_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Product_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Product_Life_YN_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Product_Life_YN 
  ''' </summary>
  ''' <param name="value"></param>
  ''' <param name="QueryOption">Query Op String,
  ''' Letters or number, are case-sensitive
  ''' E or (Empty String) to filter records "Equals"
  ''' SW to filter records "StartsWith"
  ''' EW to filter records "EndsWith"
  ''' C to filter records "Contains" 
  ''' ENC to filter records "EqualsNoCase" 
  ''' </param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Product_Life_YN(ByVal value As String, ByVal QueryOption As String)

    ' The guard is checked once and covers every option branch.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' At most one criterion is added. An unmatched code is ignored silently.
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)
      End If
    End If

  End Sub
  ''' <summary>
  ''' Use for IN Queries: Force_Product_Life_YN 
  ''' This method adds a new Criteria
  ''' </summary>  
	''' <param name="values"></param>
	''' <remarks></remarks>
  Public Sub SetWhere_Force_Product_Life_YN_IN_List(ByVal values As List(Of String))
    ' values must not be Nothing. Zero items means no work.
    If values.Count > 0 Then
      Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Force_Product_Life_YN"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

  ''' <summary>
  ''' Always adds a criterion.
  ''' </summary>
  Public Sub SetWhere_Force_Product_Life_YN_IsNull()
    m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNull)
  End Sub

  Public Sub SetWhere_Force_Product_Life_YN_IsNotNull()
    m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub


  ''' <summary>
  ''' Use this method to Query on Column: Force_Shelf_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Shelf_Life_YN_Equals(ByVal value As String)
    ' Ignores Nothing and whitespace-only input. Padded values are passed as given.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' Unflagged Equals. The other match kinds for this column all pass True.
      m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Shelf_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Shelf_Life_YN_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Contains, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Shelf_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Shelf_Life_YN_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.StartsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Shelf_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Shelf_Life_YN_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.EndsWith, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Shelf_Life_YN
  ''' </summary>
  ''' <param name="value"></param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Shelf_Life_YN_EqualsNoCase(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub

  ''' <summary>
  ''' Use this method to Query on Column: Force_Shelf_Life_YN 
  ''' </summary>
  ''' <param name="value"></param>
  ''' <param name="QueryOption">Query Op String,
  ''' Letters or number, are case-sensitive
  ''' E or (Empty String) to filter records "Equals"
  ''' SW to filter records "StartsWith"
  ''' EW to filter records "EndsWith"
  ''' C to filter records "Contains" 
  ''' ENC to filter records "EqualsNoCase" 
  ''' </param>
  ''' <remarks></remarks>
  Public Sub SetWhere_Force_Shelf_Life_YN(ByVal value As String, ByVal QueryOption As String)

    ' A blank value short-circuits every branch.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
      ' Case-sensitive code match. "ew" or "Sw" adds no criterion.
      If QueryOption = "C" Then
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
      End If
    End If

  End Sub
  ''' <summary>
  ''' Use for IN Queries: Force_Shelf_Life_YN 
  ''' This method adds a new Criteria
  ''' </summary>  
	''' <param name="values"></param>
	''' <remarks></remarks>
  Public Sub SetWhere_Force_Shelf_Life_YN_IN_List(ByVal values As List(Of String))
    ' Count on a Nothing list throws. An empty list returns immediately.
    If values.Count > 0 Then
      Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
      q.colname = "Force_Shelf_Life_YN"
      q.op = DataqueryOps.InQuery
      q.StaticInValues = values
    End If
  End Sub

#End Region

End Class
