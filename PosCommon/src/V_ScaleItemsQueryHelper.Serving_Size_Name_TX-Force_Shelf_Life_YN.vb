' Builds filter conditions on four columns of the scale-items query by passing column name, value,
' type and operator to the inherited m_DataQuery. Each column region offers an option-driven
' setter that maps a short code to an operator, plus an IN-list setter and null and not-null
' setters. Serving_Size_Per_Container_TX, Force_Product_Life_YN and Force_Shelf_Life_YN also have
' five fixed-mode setters, each tied to one operator. Every column is declared as type "String",
' so the YN flags use the same text operators as the serving-size columns. Blank values are
' ignored, so callers can pass unfilled form fields straight through.
Imports System.ServiceModel
Imports GalriVik
Partial Public Class V_ScaleItemsQueryHelper : Inherits BaseQueryHelper

#Region "Query Methods For Serving_Size_Name_TX"
    
    ''' <summary>
    ''' Maps QueryOption to an operator: "C" contains, "E" or empty exact, "SW" starts-with, "EW"
    ''' ends-with, "ENC" exact with the extra True argument; e.g. ("Cup", "SW") adds STARTSWITH on
    ''' "Cup". Any other code, such as "NE", returns without adding anything.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX(value As String, QueryOption As String)
	' Trim is used only for this test; the untrimmed value is what gets sent, so "  1 cup " passes
	' the check and is matched with its spaces, while "   " adds no criterion.
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
       If(QueryOption = "C") Then
m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
		Return
    End If
    ' Under Visual Basic string equality, Nothing compares equal to String.Empty, so a QueryOption
    ' of Nothing also takes this exact-match branch.
    If(QueryOption = "E" Or QueryOption = String.Empty) Then
m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals)
		Return
    End If
    If(QueryOption = "SW") Then
m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
		Return
    End If
    If(QueryOption = "EW") Then
m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
		Return
    End If
    ' Only "ENC" reaches this branch, because an empty option already returned at the "E" test; it
    ' differs from "E" only by the trailing True passed to AddCriteria.
    If(QueryOption = "ENC" Or QueryOption = String.Empty) Then
m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals, True)
    End If
    End Sub
    ''' <summary>
    ''' An empty list returns at once with no criterion; entries are not checked for blanks or
    ''' duplicates, so ["A", "A", ""] is assigned as given.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_IN_List(values As List(Of String))
		If values.Count <= 0 Then Return
		' Unlike the other setters, this one does not call AddCriteria: it takes a criteria object
		' from NewQueryCriteria and fills in the column, the InQuery operator and the value list
		' directly.
		Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		dq.colname = "Serving_Size_Name_TX"
		dq.op = DataqueryOps.InQuery
		dq.StaticInValues = values
	End Sub
    ''' <summary>
    ''' There is no guard here, so each call reaches AddCriteria; the condition is defined by the
    ''' column and the IsNull operator, with String.Empty in the value position.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_IsNull()
   m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Calling both this and IsNull on the same helper hands AddCriteria two opposite conditions
    ''' for one column.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_IsNotNull()
   m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query Methods For Serving_Size_Per_Container_TX"
    
    ''' <summary>
    ''' Each fixed-mode setter applies the same blank-value guard and then one operator. Equals and
    ''' EqualsNoCase differ only in whether True is passed as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_Equals(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals)
    End Sub
    
    ''' <summary>
    ''' Same as option "C" of the dispatch method below, without needing the code string.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_Contains(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    
    Public Sub SetWhere_Serving_Size_Per_Container_TX_StartsWith(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    
    ''' <summary>
    ''' Same as option "EW" of the dispatch method below; e.g. "per box" is passed through for an
    ''' ENDSWITH match.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_EndsWith(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    
    Public Sub SetWhere_Serving_Size_Per_Container_TX_EqualsNoCase(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    
    ''' <summary>
    ''' Uses the same code table as the Serving_Size_Name_TX dispatcher, so a caller can switch
    ''' columns without changing its option codes.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX(value As String, QueryOption As String)
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
       If(QueryOption = "C") Then
m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.CONTAINS, True)
		Return
    End If
    If(QueryOption = "E" Or QueryOption = String.Empty) Then
m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals)
		Return
    End If
    If(QueryOption = "SW") Then
m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.STARTSWITH, True)
		Return
    End If
    If(QueryOption = "EW") Then
m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.ENDSWITH, True)
		Return
    End If
    If(QueryOption = "ENC" Or QueryOption = String.Empty) Then
m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
    End If
    End Sub
    ''' <summary>
    ''' Same IN-list handling as the other columns; only the column name differs.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IN_List(values As List(Of String))
		If values.Count <= 0 Then Return
		Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		dq.colname = "Serving_Size_Per_Container_TX"
		dq.op = DataqueryOps.InQuery
		dq.StaticInValues = values
	End Sub
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNull()
   m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Takes no value; paired with IsNull to filter on whether this column is filled.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNotNull()
   m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query Methods For Force_Product_Life_YN"
    
    ''' <summary>
    ''' The YN flag is declared as "String", so a value such as "Y" is compared as text, and
    ''' whitespace-only input is ignored like any other blank.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_Equals(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)
    End Sub
    
    ''' <summary>
    ''' Contains on a flag column is kept for symmetry with the text columns; the call shape is
    ''' identical apart from the column name.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_Contains(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    
    Public Sub SetWhere_Force_Product_Life_YN_StartsWith(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    
    Public Sub SetWhere_Force_Product_Life_YN_EndsWith(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    
    Public Sub SetWhere_Force_Product_Life_YN_EqualsNoCase(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    
    ''' <summary>
    ''' The dispatch order matters: "E" is tested before "ENC", so an empty QueryOption always gives
    ''' the plain exact match on Force_Product_Life_YN.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN(value As String, QueryOption As String)
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
       If(QueryOption = "C") Then
m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.CONTAINS, True)
		Return
    End If
    If(QueryOption = "E" Or QueryOption = String.Empty) Then
m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)
		Return
    End If
    If(QueryOption = "SW") Then
m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.STARTSWITH, True)
		Return
    End If
    If(QueryOption = "EW") Then
m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.ENDSWITH, True)
		Return
    End If
    If(QueryOption = "ENC" Or QueryOption = String.Empty) Then
m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)
    End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing; a list such as ["Y", "N"] is attached to the InQuery criterion
    ''' as given.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_IN_List(values As List(Of String))
		If values.Count <= 0 Then Return
		Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		dq.colname = "Force_Product_Life_YN"
		dq.op = DataqueryOps.InQuery
		dq.StaticInValues = values
	End Sub
    ''' <summary>
    ''' Rows where Force_Product_Life_YN has no value are not matched by "Y" or "N" text filters, so
    ''' this setter is the way to select them.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_IsNull()
   m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Force_Product_Life_YN_IsNotNull()
   m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query Methods For Force_Shelf_Life_YN"
    
    ''' <summary>
    ''' Same guard-then-operator pattern as the other Force flag, applied to Force_Shelf_Life_YN.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_Equals(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)
    End Sub
    
    Public Sub SetWhere_Force_Shelf_Life_YN_Contains(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    
    Public Sub SetWhere_Force_Shelf_Life_YN_StartsWith(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    
    Public Sub SetWhere_Force_Shelf_Life_YN_EndsWith(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    
    ''' <summary>
    ''' Passes True as the fifth argument, matching option "ENC" of the dispatch method below.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_EqualsNoCase(value As String)
       
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    
    ''' <summary>
    ''' Option codes and fall-through behavior are the same as for the other three columns; an
    ''' unrecognized code leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN(value As String, QueryOption As String)
	If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
       If(QueryOption = "C") Then
m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.CONTAINS, True)
		Return
    End If
    If(QueryOption = "E" Or QueryOption = String.Empty) Then
m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)
		Return
    End If
    If(QueryOption = "SW") Then
m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.STARTSWITH, True)
		Return
    End If
    If(QueryOption = "EW") Then
m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.ENDSWITH, True)
		Return
    End If
    If(QueryOption = "ENC" Or QueryOption = String.Empty) Then
m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
    End If
    End Sub
    ''' <summary>
    ''' Builds the InQuery criterion directly on the object returned by NewQueryCriteria rather than
    ''' through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IN_List(values As List(Of String))
		If values.Count <= 0 Then Return
		Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		dq.colname = "Force_Shelf_Life_YN"
		dq.op = DataqueryOps.InQuery
		dq.StaticInValues = values
	End Sub
    Public Sub SetWhere_Force_Shelf_Life_YN_IsNull()
   m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Like IsNull, this runs with no guard, so repeated calls each reach AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IsNotNull()
   m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
