''' <summary>
''' Turns caller input, mostly strings, into filter criteria on the query object inherited from
''' GalriVik.BaseQueryHelper, one setter per column and operator. Numeric columns get Equals,
''' GreaterThan, list, IsNull and IsNotNull setters; text columns add Contains, StartsWith,
''' EndsWith, a no-case Equals and a dispatcher driven by a short option code; Activity_DT gets
''' exact, range, truncated and bound setters. Most setters call AddCriteria with a column name, a
''' value, a type tag ("Decimal", "String" or "DateTime") and an operator. List, range and
''' truncated-date setters instead take a criterion object from NewQueryCriteria and fill its fields
''' directly. The class keeps no fields of its own, and a setter whose input fails its guard returns
''' without touching the query.
''' </summary>
Public Class V_ItemInventoryActivityQueryHelper
    Inherits GalriVik.BaseQueryHelper
    
    Public Sub New()
        MyBase.New()
    End Sub
		
	''' <summary>
	''' The AndAlso chain short-circuits, so Trim never runs on Nothing and the Double conversion
	''' only runs after IsNumeric succeeds. A value that converts to zero is dropped. For example,
	''' "0.00" adds nothing, "12.5" adds Qty_IN_NR = 12.5, and "abc" adds nothing.
	''' </summary>
	Public Sub SetWhere_Qty_IN_NR_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        Me.m_DataQuery.AddCriteria("Qty_IN_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
    End Sub

	''' <summary>
	''' Unlike the Equals setter there is no zero test, so "0" adds Qty_IN_NR &gt; 0. The value goes
	''' to AddCriteria as the original string, not a Decimal, though it is tagged "Decimal".
	''' </summary>
	Public Sub SetWhere_Qty_IN_NR_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
    	Me.m_DataQuery.AddCriteria("Qty_IN_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

	''' <summary>
	''' An empty list adds nothing. The List reference itself is assigned to StaticInValues, so
	''' changes the caller later makes to that list are seen through the criterion. Entries are not
	''' checked with IsNumeric, unlike the single-value setters.
	''' </summary>
	Public Sub SetWhere_Qty_IN_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Qty_IN_NR"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so it always adds the criterion. String.Empty fills the value slot that
    ''' AddCriteria requires.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_IN_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_IN_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Qty_IN_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
		
	''' <summary>
	''' Negative numbers pass the guard, so "-3" adds Qty_Out_NR = -3. Only a result of exactly zero
	''' after conversion is skipped.
	''' </summary>
	Public Sub SetWhere_Qty_Out_NR_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        Me.m_DataQuery.AddCriteria("Qty_Out_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
    End Sub

	''' <summary>
	''' "-1" adds Qty_Out_NR &gt; "-1", while a blank or non-numeric string adds nothing.
	''' </summary>
	Public Sub SetWhere_Qty_Out_NR_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
    	Me.m_DataQuery.AddCriteria("Qty_Out_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

	Public Sub SetWhere_Qty_Out_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Qty_Out_NR"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Qty_Out_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_Out_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_Out_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Qty_Out_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
		
	''' <summary>
	''' Because zero is rejected, Cost_NR = 0 cannot be expressed through this setter. "0" and "0.0"
	''' both return without adding a criterion.
	''' </summary>
	Public Sub SetWhere_Cost_NR_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        Me.m_DataQuery.AddCriteria("Cost_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
    End Sub

	''' <summary>
	''' The zero test is absent here, so "0" produces Cost_NR &gt; 0, which is the way to select
	''' rows with a positive cost.
	''' </summary>
	Public Sub SetWhere_Cost_NR_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
    	Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

	Public Sub SetWhere_Cost_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Cost_NR"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
		
	''' <summary>
	''' IsDate guards the conversion, so an unparseable string adds nothing instead of throwing. No
	''' TruncDate is set here, in contrast to SetWhere_Activity_DT_DateTrunc.
	''' </summary>
	Public Sub SetWhere_Activity_DT_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
    	    Me.m_DataQuery.AddCriteria("Activity_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Activity_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A blank or Nothing start adds nothing, even when the end is valid. Valid start and end give
    ''' a Between criterion. A valid start with an unparseable or Nothing end falls back to equality
    ''' on the start alone. An invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds must parse for Between. IsDate(Nothing) is False, so a missing end sends
            ' control to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc = Me.m_DataQuery.NewQueryCriteria()
	            qc.colname = "Activity_DT"
    	        qc.value = CType(StartValue, Date)
        	    qc.Endvalue = CType(EndValue, Date)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = Me.m_DataQuery.NewQueryCriteria()
	            qc.colname = "Activity_DT"
	            qc.value = CType(StartValue, Date)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
		End If
    End Sub
    
    ''' <summary>
    ''' Matches SetWhere_Activity_DT_Equals except that it builds the criterion itself so TruncDate
    ''' can be forced to True. TruncDate is the only field that separates the two.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
    	    Dim qc = Me.m_DataQuery.NewQueryCriteria()
    	    qc.colname = "Activity_DT"
    	    qc.value = CType(value, Date)
    	    qc.op = GalriVik.DataqueryOps._Equals
    	    qc.TruncDate = True
            qc.DataType = "DateTime"
		End If
    End Sub		
    
	''' <summary>
	''' Takes a DateTime rather than a string, so there is no IsDate guard and every call adds a
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Activity_DT_GreaterThan(value As System.DateTime)
    	Me.m_DataQuery.AddCriteria("Activity_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

	''' <summary>
	''' Like the GreaterThan setter, it accepts any DateTime and adds the criterion without
	''' validation.
	''' </summary>
	Public Sub SetWhere_Activity_DT_LessThan(value As System.DateTime)
    	Me.m_DataQuery.AddCriteria("Activity_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Activity_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Activity_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activity_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activity_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
		    
	''' <summary>
	''' Only the trimmed copy is tested for emptiness, and the untrimmed value is what gets sent. "
	''' Box " is sent with its spaces, while "   " adds nothing.
	''' </summary>
	Public Sub SetWhere_Description_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
    End Sub
    
	''' <summary>
	''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria,
	''' which the plain Equals setter leaves out.
	''' </summary>
	Public Sub SetWhere_Description_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
    End Sub

	Public Sub SetWhere_Description_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
    End Sub

	Public Sub SetWhere_Description_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
    End Sub

	''' <summary>
	''' Uses the same _Equals operator as SetWhere_Description_TX_Equals. The trailing True argument
	''' is the only difference between the two calls.
	''' </summary>
	Public Sub SetWhere_Description_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
    End Sub
    
    ''' <summary>
    ''' The value guard runs before the code is read, so a blank value adds nothing whatever the
    ''' code. Codes map as follows: "C" to Contains, "E" or empty to Equals without the flag, "SW"
    ''' to StartsWith, "EW" to EndsWith, and "ENC" to Equals with the flag. Any other code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Description_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
		' In Visual Basic, a Nothing string compares equal to String.Empty with =, so a
		' QueryOption of Nothing takes the "E" branch below.
		If QueryOption = "C" Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
	    ElseIf QueryOption = "SW" Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	    ElseIf QueryOption = "EW" Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

        End If
    End Sub

	''' <summary>
	''' As with the numeric list setters, the caller's List is stored by reference and an empty list
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_Description_TX_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Description_TX"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

	Public Sub SetWhere_Description_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Description_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Description_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Description_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    		    
	''' <summary>
	''' Action_Type follows the same string pattern as Description_TX: a whitespace-only value is
	''' skipped, and anything else is sent untrimmed with the "String" tag.
	''' </summary>
	Public Sub SetWhere_Action_Type_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps._Equals)
		End If
    End Sub
    
	Public Sub SetWhere_Action_Type_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
    End Sub

	Public Sub SetWhere_Action_Type_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
    End Sub

	Public Sub SetWhere_Action_Type_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
    End Sub

	Public Sub SetWhere_Action_Type_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
    End Sub
    
    ''' <summary>
    ''' Uses the same option table as SetWhere_Description_TX. ("Sale", "SW") adds a StartsWith
    ''' criterion with the flag, while ("Sale", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Action_Type(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
		If QueryOption = "C" Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps._Equals)
	    ElseIf QueryOption = "SW" Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	    ElseIf QueryOption = "EW" Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Action_Type", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

        End If
    End Sub

	''' <summary>
	''' Entries go into StaticInValues as given, with no trimming or blank filtering. A list holding
	''' only "" still counts as non-empty.
	''' </summary>
	Public Sub SetWhere_Action_Type_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Action_Type"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

	''' <summary>
	''' Adds the criterion unconditionally, with String.Empty as the unused value.
	''' </summary>
	Public Sub SetWhere_Action_Type_IsNull()
        Me.m_DataQuery.AddCriteria("Action_Type", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Action_Type_IsNotNull()
        Me.m_DataQuery.AddCriteria("Action_Type", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    		    
	''' <summary>
	''' Passes the value untrimmed after checking that it is not blank.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
    End Sub
    
	''' <summary>
	''' Passes the flag argument True, unlike the plain Equals setter for this column.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
    End Sub

	Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
    End Sub

	Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
    End Sub

	Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
    End Sub
    
    ''' <summary>
    ''' ("North", "") is treated as exact Equals without the flag. ("North", "ENC") gives Equals
    ''' with the flag, and ("North", "C") gives Contains.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
		If QueryOption = "C" Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	    ElseIf QueryOption = "SW" Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	    ElseIf QueryOption = "EW" Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

        End If
    End Sub

	''' <summary>
	''' The list is handed to the criterion as-is. Duplicates and blank entries are not removed
	''' here.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Warehouse_Name_TX"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

	Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    		    
	''' <summary>
	''' Same guard as the other text setters: Nothing or whitespace-only input returns without
	''' adding a criterion.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
    End Sub
    
	Public Sub SetWhere_Location_Name_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
    End Sub

	Public Sub SetWhere_Location_Name_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
    End Sub

	Public Sub SetWhere_Location_Name_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
    End Sub

	Public Sub SetWhere_Location_Name_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
    End Sub
    
    ''' <summary>
    ''' ("A1", Nothing) reaches the "E" branch because a Nothing string equals String.Empty under =.
    ''' ("A1", "EW") adds EndsWith with the flag.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
		If QueryOption = "C" Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	    ElseIf QueryOption = "SW" Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	    ElseIf QueryOption = "EW" Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

        End If
    End Sub

	''' <summary>
	''' An empty list returns without creating a criterion.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Location_Name_TX"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

	Public Sub SetWhere_Location_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    		
	''' <summary>
	''' There is no integer check, so "3.5" passes and is sent as Decimal 3.5. As with the other
	''' numeric Equals setters, "0" is skipped.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        Me.m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
    End Sub

	''' <summary>
	''' The string is forwarded unchanged, so "7" becomes Item_ID &gt; "7" with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
    	Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

	''' <summary>
	''' Builds the criterion through Me.DataQuery, as every list setter here does, while the scalar
	''' setters use Me.m_DataQuery.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Item_ID"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    		
	''' <summary>
	''' "0", "abc" and blank strings all add nothing. "15" adds Warehouse_ID = 15 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        Me.m_DataQuery.AddCriteria("Warehouse_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
    End Sub

	''' <summary>
	''' Accepts zero and negatives, so "0" adds Warehouse_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
    	Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

	Public Sub SetWhere_Warehouse_ID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Warehouse_ID"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    		
	''' <summary>
	''' Follows the same numeric guard. Note that CType(value, Double) is evaluated only after
	''' IsNumeric has accepted the string.
	''' </summary>
	Public Sub SetWhere_Table_ID_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
        Me.m_DataQuery.AddCriteria("Table_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
    End Sub

	''' <summary>
	''' The raw string is passed on, with no conversion to Decimal before AddCriteria.
	''' </summary>
	Public Sub SetWhere_Table_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
    	Me.m_DataQuery.AddCriteria("Table_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

	Public Sub SetWhere_Table_ID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Table_ID"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Table_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Table_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Table_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Table_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
		    
	''' <summary>
	''' Whitespace-only input is rejected, but surrounding spaces in accepted input are kept in the
	''' criterion value.
	''' </summary>
	Public Sub SetWhere_Table_CD_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps._Equals)
		End If
    End Sub
    
	''' <summary>
	''' Passes the flag argument True, like the other pattern setters.
	''' </summary>
	Public Sub SetWhere_Table_CD_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
    End Sub

	Public Sub SetWhere_Table_CD_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
    End Sub

	Public Sub SetWhere_Table_CD_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
    End Sub

	Public Sub SetWhere_Table_CD_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
    End Sub
    
    ''' <summary>
    ''' Same code table as the other text dispatchers. ("AB", "SW") adds StartsWith with the flag,
    ''' and ("", "C") adds nothing because the value guard fails first.
    ''' </summary>
    Public Sub SetWhere_Table_CD(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
		If QueryOption = "C" Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps._Equals)
	    ElseIf QueryOption = "SW" Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	    ElseIf QueryOption = "EW" Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
    	Me.m_DataQuery.AddCriteria("Table_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

        End If
    End Sub

	''' <summary>
	''' The caller's List is assigned by reference, so later edits to it show up in StaticInValues.
	''' </summary>
	Public Sub SetWhere_Table_CD_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = Me.DataQuery.NewQueryCriteria()
	        qc.colname = "Table_CD"
    	    qc.op = GalriVik.DataqueryOps.InQuery
    	    qc.StaticInValues = values
        End If
    End Sub

	''' <summary>
	''' Adds the criterion with no input check, using String.Empty as the value.
	''' </summary>
	Public Sub SetWhere_Table_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Table_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Table_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Table_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    		
End Class
