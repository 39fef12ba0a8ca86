' Builds filter conditions on an open-receiving-documents view by writing criteria into the data
' query inherited from the base helper. The two numeric id columns use the same setters as the
' invoice helper. The two text columns add Contains, StartsWith, EndsWith and a case-insensitive
' equality, plus one setter that picks among these by an option code. Every setter except the IN
' lists and the null tests ignores blank input, so optional form fields can be passed straight
' through.
#Region "Imports statements"

#End Region

#Region "V_OpenReceivingDocsQueryHelper"
Public Class V_OpenReceivingDocsQueryHelper
    Inherits GalriVik.BaseQueryHelper
 

#Region "Inventory_Receive_ID"
	#Region "Where"
		''' <summary>
		''' Rejects null, blank, non-numeric and zero input, so "0" adds no condition. A value such
		''' as "7" becomes Inventory_Receive_ID equal to 7 as a Decimal.
		''' </summary>
		Public Sub SetWhere_Inventory_Receive_ID_Equals(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Inventory_Receive_ID", CType(value, System.Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		''' <summary>
		''' Zero is allowed here. The raw string is passed on with the "Decimal" label, not a
		''' converted number.
		''' </summary>
		Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
				m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
			End If
		End Sub
		Public Sub SetWhere_Inventory_Receive_ID_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim where_criteria = MyBase.DataQuery.NewQueryCriteria
				With where_criteria
					.colname = "Inventory_Receive_ID"
					.op = Global.GalriVik.DataqueryOps.InQuery
					.StaticInValues = values
				End With
			End If
		End Sub
		Public Sub SetWhere_Inventory_Receive_ID_IsNull()
			m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNull)
		End Sub
		Public Sub SetWhere_Inventory_Receive_ID_IsNotNull()
			m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNotNull)
		End Sub
    #End Region
#End Region

#Region "Ref_Receive_Sts_CD"
	#Region "Where"
		''' <summary>
		''' Text setters only check that the value is not blank. The value itself is passed on
		''' untrimmed, so " OP" keeps its leading space. This plain Equals omits the trailing True
		''' argument that the other text matches pass.
		''' </summary>
		Public Sub SetWhere_Ref_Receive_Sts_CD_Equals(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		''' <summary>
		''' The extra True argument is the only thing that separates these matches from the plain
		''' Equals call, and it is shared by Contains, StartsWith, EndsWith and EqualsNoCase.
		''' </summary>
		Public Sub SetWhere_Ref_Receive_Sts_CD_Contains(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
			End If
		End Sub
		Public Sub SetWhere_Ref_Receive_Sts_CD_StartsWith(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
			End If
		End Sub
		Public Sub SetWhere_Ref_Receive_Sts_CD_EndsWith(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
			End If
		End Sub
		''' <summary>
		''' This setter uses the same _Equals operator as the plain Equals setter and differs only
		''' by the True argument.
		''' </summary>
		Public Sub SetWhere_Ref_Receive_Sts_CD_EqualsNoCase(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
			End If
		End Sub
		''' <param name="QueryOption">C for contains, E for equals, SW for starts with, EW for Ends With, ENC for equals no case</param>
		Public Sub SetWhere_Ref_Receive_Sts_CD(ByVal value As String, QueryOption As String)
			' A blank value skips the whole choice, whatever option is given.
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				' Options are compared exactly as given, so "c" or "sw" in lower case matches no
				' branch and adds nothing. Any code outside the listed ones also adds no
				' condition.
				If QueryOption = "C" Then
					m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
				ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
					m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps._Equals)
				ElseIf QueryOption = "SW" Then
					m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
				ElseIf QueryOption = "EW" Then
					m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
				ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
					m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End Sub
		''' <summary>
		''' The IN list stores the strings as given, so case and spacing must match the stored
		''' codes. An empty list adds nothing.
		''' </summary>
		Public Sub SetWhere_Ref_Receive_Sts_CD_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim where_criteria = MyBase.DataQuery.NewQueryCriteria
				With where_criteria
					.colname = "Ref_Receive_Sts_CD"
					.op = Global.GalriVik.DataqueryOps.InQuery
					.StaticInValues = values
				End With
			End If
		End Sub
		''' <summary>
		''' The null tests run without any input check and always write a criterion with an empty
		''' value and the "String" label.
		''' </summary>
		Public Sub SetWhere_Ref_Receive_Sts_CD_IsNull()
			m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)
		End Sub
		Public Sub SetWhere_Ref_Receive_Sts_CD_IsNotNull()
			m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNotNull)
		End Sub
    #End Region
#End Region

#Region "Item_ID"
	#Region "Where"
		''' <summary>
		''' Item_ID follows the numeric rules: "15" adds equality on 15, while "0" or "x" add no
		''' condition.
		''' </summary>
		Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Item_ID", CType(value, System.Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
				m_DataQuery.AddCriteria("Item_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
			End If
		End Sub
		Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim where_criteria = MyBase.DataQuery.NewQueryCriteria
				With where_criteria
					.colname = "Item_ID"
					.op = Global.GalriVik.DataqueryOps.InQuery
					.StaticInValues = values
				End With
			End If
		End Sub
		Public Sub SetWhere_Item_ID_IsNull()
			m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNull)
		End Sub
		Public Sub SetWhere_Item_ID_IsNotNull()
			m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNotNull)
		End Sub
    #End Region
#End Region

#Region "Activ_YN"
	#Region "Where"
		''' <summary>
		''' Activ_YN is filtered as text, so its value is passed through unchanged and never limited
		''' to particular letters. For example, "Y" adds Activ_YN equal to "Y".
		''' </summary>
		Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
			End If
		End Sub
		Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
			End If
		End Sub
		Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
			End If
		End Sub
		''' <summary>
		''' The True argument is what separates this from SetWhere_Activ_YN_Equals; both use the
		''' _Equals operator.
		''' </summary>
		Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
			End If
		End Sub
		''' <param name="QueryOption">C for contains, E for equals, SW for starts with, EW for Ends With, ENC for equals no case</param>
		Public Sub SetWhere_Activ_YN(ByVal value As String, QueryOption As String)
			' Example: ("Y", "SW") adds a StartsWith match on "Y", and ("Y", "") adds the plain
			' equality.
			If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
				If QueryOption = "C" Then
					m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
				ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
					m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
				ElseIf QueryOption = "SW" Then
					m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
				ElseIf QueryOption = "EW" Then
					m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
				ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
					' "ENC" reaches this branch, but an empty option never does, because the
					' earlier equality branch already catches it.
					m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End Sub
		''' <summary>
		''' Builds an IN criterion for Activ_YN from NewQueryCriteria. An empty list leaves the
		''' query unchanged.
		''' </summary>
		Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim where_criteria = MyBase.DataQuery.NewQueryCriteria
				With where_criteria
					.colname = "Activ_YN"
					.op = Global.GalriVik.DataqueryOps.InQuery
					.StaticInValues = values
				End With
			End If
		End Sub
		''' <summary>
		''' The empty-string value only fills the argument, because the null tests do not compare
		''' against a value.
		''' </summary>
		Public Sub SetWhere_Activ_YN_IsNull()
			m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)
		End Sub
		Public Sub SetWhere_Activ_YN_IsNotNull()
			m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNotNull)
		End Sub
    #End Region
#End Region


End Class
#End Region
