Imports GalriVik


''' <summary>
''' Builds the filter for the batch totals view. Each setter adds one condition to m_DataQuery,
''' which comes from BaseQueryHelper. Input that fails a setter's check adds nothing and raises
''' nothing, so a blank screen field leaves that column unfiltered.
''' </summary>
Public Class V_BatchTotalQueryHelper
    Inherits BaseQueryHelper

#Region " Amount_NR"
    ''' <summary>
    '''SQL Where Clause on Amount_NR  Column for Exactly EQUALS
    ''' </summary>
    ''' <remarks>
    ''' Add WHERE Clause for Amount_NR = [value]
    '''  </remarks>
    Public Sub SetWhere_Amount_NR_Equals(ByVal value As String)
        ' The AndAlso chain is ordered so that Trim never runs on Nothing and CDbl never runs on
        ' text that IsNumeric rejects. A value of zero, including "0.00", adds no condition, so
        ' this setter cannot select rows whose amount is zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The text is converted to Decimal before it is stored, so "12.50" is stored as 12.5D.
            ' Text beyond the Decimal range, such as "1E30", passes IsNumeric and the zero test,
            ' but CDec then raises OverflowException.
            m_DataQuery.AddCriteria("Amount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
   
    Public Sub SetWhere_Amount_NR_GreaterThan(ByVal value As String)

        ' Unlike the Equals setter, zero is accepted here, so "0" adds the condition Amount_NR >
        ' 0.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The value is passed on as the original string, not converted, with the type name
            ' "Decimal".
            m_DataQuery.AddCriteria("Amount_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''SQL Where Clause on Amount_NR  Column for Values IN list
    ''' </summary>
    ''' <remarks>
    ''' Add WHERE Clause for Amount_NR IN(values)
    ''' Values in query will be seperately enclosed in single quotes
    '''  </remarks>
    Public Sub SetWhere_Amount_NR_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing, or Count raises NullReferenceException. An empty
        ' list adds nothing. The entries are neither checked nor converted to numbers here.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Amount_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The null checks take no input and have no guard, so each call adds a condition. String.Empty
    ''' only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IsNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Ref_Card_Co_CD"
    Public Sub SetWhere_Ref_Card_Co_CD_Equals(ByVal value As String)
        ' Trim is used only to reject blank text. The value is stored untrimmed, so " A1 " keeps
        ' its spaces. This call passes no trailing True, unlike the EqualsNoCase, Contains,
        ' StartsWith and EndsWith setters.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Card_Co_CD Contains value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Ref_Card_Co_CD LIKE '%<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Ref_Card_Co_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' All three partial-match setters pass the trailing True. Only the DataqueryOps value
            ' changes between them.
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Card_Co_CD StartsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Ref_Card_Co_CD LIKE '<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Ref_Card_Co_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Card_Co_CD EndsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Ref_Card_Co_CD LIKE '%<value>'"
    ''' </remarks>
    Public Sub SetWhere_Ref_Card_Co_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for EQUALS value ignoring case
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Ref_Card_Co_CD = [value]
    '''  </remarks>
    Public Sub SetWhere_Ref_Card_Co_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Card_Co_CD based on value using
    ''' querty option value passed from the screen
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Add where clause in the query using value and condition (querty option)
    ''' If querty option is selected as EQUALS
    ''' "where Ref_Card_Co_CD = [value]
    ''' "'C'  Specifies that the query operator as Contains 
    ''' "'E'  Specifies that the query operator as Equals
    ''' "'SW' Specifies that the query operator as StartsWith
    ''' "'EW' Specifies that the query operator as EndsWith
    '''  </remarks>
    Public Sub SetWhere_Ref_Card_Co_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The options are tested in this order. An option not listed here, such as "X", falls
            ' through every branch and adds no condition even when the value is set.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Card_Co_CD Column for Values IN list
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Ref_Card_Co_CD IN(List of values)
    ''' Values in query will be seperately enclosed in single quotes
    '''  </remarks> 
    Public Sub SetWhere_Ref_Card_Co_CD_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing, or Count raises NullReferenceException. An empty
        ' list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Card_Co_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Card_Co_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Card_Co_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Card_Co_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Ref_Sale_Pay_cd"
    Public Sub SetWhere_Ref_Sale_Pay_cd_Equals(ByVal value As String)
        ' Trim only rejects blank text. The value is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Sale_Pay_cd Contains value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Ref_Sale_Pay_cd LIKE '%<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Ref_Sale_Pay_cd_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Sale_Pay_cd StartsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Ref_Sale_Pay_cd LIKE '<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Ref_Sale_Pay_cd_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Sale_Pay_cd EndsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Ref_Sale_Pay_cd LIKE '%<value>'"
    ''' </remarks>
    Public Sub SetWhere_Ref_Sale_Pay_cd_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for EQUALS value ignoring case
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Ref_Sale_Pay_cd = [value]
    '''  </remarks>
    Public Sub SetWhere_Ref_Sale_Pay_cd_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Sale_Pay_cd based on value using
    ''' querty option value passed from the screen
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Add where clause in the query using value and condition (querty option)
    ''' If querty option is selected as EQUALS
    ''' "where Ref_Sale_Pay_cd = [value]
    ''' "'C'  Specifies that the query operator as Contains 
    ''' "'E'  Specifies that the query operator as Equals
    ''' "'SW' Specifies that the query operator as StartsWith
    ''' "'EW' Specifies that the query operator as EndsWith
    '''  </remarks>
    Public Sub SetWhere_Ref_Sale_Pay_cd(ByVal value As String, ByVal QueryOption As String)
        ' The option handling is the same as for Ref_Card_Co_CD. A Nothing or empty option gives
        ' the plain Equals match, and an unlisted option adds no condition.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Sale_Pay_cd Column for Values IN list
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Ref_Sale_Pay_cd IN(List of values)
    ''' Values in query will be seperately enclosed in single quotes
    '''  </remarks> 
    Public Sub SetWhere_Ref_Sale_Pay_cd_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Sale_Pay_cd"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_cd_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_cd_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_cd", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Reg_Num_NR"
    ''' <summary>
    '''SQL Where Clause on Reg_Num_NR  Column for Exactly EQUALS
    ''' </summary>
    ''' <remarks>
    ''' Add WHERE Clause for Reg_Num_NR = [value]
    '''  </remarks>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        ' The rules are the same as for Amount_NR: zero adds no condition, and text beyond the
        ' Decimal range makes CDec raise OverflowException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)

        ' Zero is accepted here, unlike the Equals setter. The text is passed on as a string, not
        ' converted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''SQL Where Clause on Reg_Num_NR  Column for Values IN list
    ''' </summary>
    ''' <remarks>
    ''' Add WHERE Clause for Reg_Num_NR IN(values)
    ''' Values in query will be seperately enclosed in single quotes
    '''  </remarks>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing. An empty list adds nothing, and the entries stay
        ' strings even though the column is numeric.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Reg_Num_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Pay_DT"
    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
        ' IsDate and CDate read the text using the current culture's date format. The same text
        ' can therefore give a different date on a machine with other regional settings.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Callers that leave out the flag get TruncDate set to True.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or Nothing start adds no condition, even when EndValue holds a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Between is used only when both ends parse. EndValue may be Nothing here, because
            ' IsDate(Nothing) returns False. The two dates are used in the order given and are
            ' never swapped.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Pay_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria
                criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Pay_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This matches the single-date branch of SetWhere_Pay_DT_Range, with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim criteria As DataQueryCriteria
            criteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Pay_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"

        End If
    End Sub
    ''' <summary>
    ''' The parameter is a Date, so no parsing or guard runs. Passing Nothing gives Date.MinValue,
    ''' which still adds a condition.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' As with GreaterThan, no guard runs, and Nothing becomes Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' This takes no input and has no guard. Each call adds one IsNull condition on Pay_DT.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Pay_DT_IsNotNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Store_ID"
    ''' <summary>
    '''SQL Where Clause on Store_ID  Column for Exactly EQUALS
    ''' </summary>
    ''' <remarks>
    ''' Add WHERE Clause for Store_ID = [value]
    '''  </remarks>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Zero adds no condition. Text beyond the Decimal range makes CDec raise OverflowException
        ' instead of being skipped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted, so "0" adds Store_ID > 0. The text is passed on as a string.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''SQL Where Clause on Store_ID  Column for Values IN list
    ''' </summary>
    ''' <remarks>
    ''' Add WHERE Clause for Store_ID IN(values)
    ''' Values in query will be seperately enclosed in single quotes
    '''  </remarks>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing. An empty list adds nothing, and the entries are not
        ' checked as numbers.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Store_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Reg_Bal_Batch_Setup_ID"
    ''' <summary>
    '''SQL Where Clause on Reg_Bal_Batch_Setup_ID  Column for Exactly EQUALS
    ''' </summary>
    ''' <remarks>
    ''' Add WHERE Clause for Reg_Bal_Batch_Setup_ID = [value]
    '''  </remarks>
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_Equals(ByVal value As String)
        ' Zero adds no condition, so a setup id of zero cannot be selected through this setter.
        ' Text beyond the Decimal range makes CDec raise OverflowException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted here, unlike the Equals setter. The text is passed on as a string.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''SQL Where Clause on Reg_Bal_Batch_Setup_ID  Column for Values IN list
    ''' </summary>
    ''' <remarks>
    ''' Add WHERE Clause for Reg_Bal_Batch_Setup_ID IN(values)
    ''' Values in query will be seperately enclosed in single quotes
    '''  </remarks>
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing. An empty list adds nothing, and the entries are not
        ' checked as numbers.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Reg_Bal_Batch_Setup_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Ref_Reg_Bal_Batch_Setup_CD"
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_Equals(ByVal value As String)
        ' Trim only rejects blank text. The value itself is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Reg_Bal_Batch_Setup_CD Contains value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Ref_Reg_Bal_Batch_Setup_CD LIKE '%<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Reg_Bal_Batch_Setup_CD StartsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Ref_Reg_Bal_Batch_Setup_CD LIKE '<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Reg_Bal_Batch_Setup_CD EndsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Ref_Reg_Bal_Batch_Setup_CD LIKE '%<value>'"
    ''' </remarks>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for EQUALS value ignoring case
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Ref_Reg_Bal_Batch_Setup_CD = [value]
    '''  </remarks>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Reg_Bal_Batch_Setup_CD based on value using
    ''' querty option value passed from the screen
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Add where clause in the query using value and condition (querty option)
    ''' If querty option is selected as EQUALS
    ''' "where Ref_Reg_Bal_Batch_Setup_CD = [value]
    ''' "'C'  Specifies that the query operator as Contains 
    ''' "'E'  Specifies that the query operator as Equals
    ''' "'SW' Specifies that the query operator as StartsWith
    ''' "'EW' Specifies that the query operator as EndsWith
    '''  </remarks>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD(ByVal value As String, ByVal QueryOption As String)
        ' The option handling is the same as for Ref_Card_Co_CD. An unlisted option adds no
        ' condition, and a Nothing option counts as empty, giving the plain Equals match.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Ref_Reg_Bal_Batch_Setup_CD Column for Values IN list
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Ref_Reg_Bal_Batch_Setup_CD IN(List of values)
    ''' Values in query will be seperately enclosed in single quotes
    '''  </remarks> 
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Reg_Bal_Batch_Setup_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Batch_Name"
    Public Sub SetWhere_Batch_Name_Equals(ByVal value As String)
        ' Trim only rejects blank text, so a name with leading or trailing spaces is matched with
        ' those spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Batch_Name Contains value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Batch_Name LIKE '%<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Batch_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Batch_Name StartsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Batch_Name LIKE '<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Batch_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Batch_Name EndsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Batch_Name LIKE '%<value>'"
    ''' </remarks>
    Public Sub SetWhere_Batch_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for EQUALS value ignoring case
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Batch_Name = [value]
    '''  </remarks>
    Public Sub SetWhere_Batch_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Batch_Name based on value using
    ''' querty option value passed from the screen
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Add where clause in the query using value and condition (querty option)
    ''' If querty option is selected as EQUALS
    ''' "where Batch_Name = [value]
    ''' "'C'  Specifies that the query operator as Contains 
    ''' "'E'  Specifies that the query operator as Equals
    ''' "'SW' Specifies that the query operator as StartsWith
    ''' "'EW' Specifies that the query operator as EndsWith
    '''  </remarks>
    Public Sub SetWhere_Batch_Name(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing QueryOption gives the plain Equals match. An unlisted option adds no
        ' condition, even for a non-blank name.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Batch_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Batch_Name Column for Values IN list
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Batch_Name IN(List of values)
    ''' Values in query will be seperately enclosed in single quotes
    '''  </remarks> 
    Public Sub SetWhere_Batch_Name_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Batch_Name"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Batch_Name_IsNull()
        m_DataQuery.AddCriteria("Batch_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Batch_Name_IsNotNull()
        m_DataQuery.AddCriteria("Batch_Name", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Activ_YN"
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' The flag value is stored as given. Nothing here checks that it is a single letter or
        ' limits it to particular values.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Activ_YN Contains value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Activ_YN LIKE '%<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Activ_YN StartsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Activ_YN LIKE '<value>%'"
    ''' </remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Activ_YN EndsWith value(partial value match)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    '''  Add where clause in query using 
    '''  "where Activ_YN LIKE '%<value>'"
    ''' </remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for EQUALS value ignoring case
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Activ_YN = [value]
    '''  </remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the SQL Where Clause for Activ_YN based on value using
    ''' querty option value passed from the screen
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Add where clause in the query using value and condition (querty option)
    ''' If querty option is selected as EQUALS
    ''' "where Activ_YN = [value]
    ''' "'C'  Specifies that the query operator as Contains 
    ''' "'E'  Specifies that the query operator as Equals
    ''' "'SW' Specifies that the query operator as StartsWith
    ''' "'EW' Specifies that the query operator as EndsWith
    '''  </remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' The option handling is the same as for Ref_Card_Co_CD. An unlisted option adds no
        ' condition.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' Sets the SQL Where Clause for Activ_YN Column for Values IN list
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>
    ''' Add WHERE Clause for Activ_YN IN(List of values)
    ''' Values in query will be seperately enclosed in single quotes
    '''  </remarks> 
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Activ_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
