Imports GalriVik

Partial Public Class V_Price_ChangeQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds a Greater Than criteria on Ingredients_ID to the where clause.
    ''' </summary>
    ''' <param name="value">A value to pass to the criteria.</param>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)
        ' Each SetWhere method adds at most one criteria to the data query. Calls accumulate, and
        ' nothing in this class removes or replaces an earlier criteria on the same column. Here,
        ' Nothing, blank or non-numeric input adds nothing and raises no error, so the filter is
        ' silently dropped. Zero is accepted, unlike in the numeric Equals methods. The original
        ' string is passed on unconverted, tagged with the Decimal data type. IsNumeric follows
        ' the current culture, so which decimal and group separators are accepted depends on
        ' machine settings.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Inls Somewhere in this list criteria to the where clause on the Ingredients_ID column,
    ''' using a list of strings of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="values">A list of values to use for the "in" part of the in list.</param>
    Public Sub SetWhere_Ingredients_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException at Count. An empty list adds no criteria,
        ' so this call does not narrow the results at all. The items are not trimmed, not checked
        ' for being numeric, and this criteria gets no data type.
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Ingredients_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the Ingredients_ID column.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNull()
        ' A null test takes no operand, so String.Empty fills the value slot. The Decimal data
        ' type matches the other Ingredients_ID criteria.
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the Ingredients_ID column.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNotNull()
        ' String.Empty only fills the value slot here, as in the IsNull method above.
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the Shelf_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
        ' Nothing, empty or whitespace-only input adds no criteria. Any other input is passed
        ' untrimmed, so leading or trailing spaces become part of the match. This plain Equals
        ' passes no case flag.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a contains criteria to the where clause for the Shelf_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is the only difference between the Equals and EqualsNoCase calls,
            ' so it marks the match as case-insensitive. Contains, StartsWith and EndsWith always
            ' set it, so those three ignore case too.
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria to the where clause for the Shelf_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria to the where clause for the Shelf_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an equals with no case sensitivity criteria to the where clause for the Shelf_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is the same call as Equals, with the case-insensitive flag added.
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a criteria to the where clause for the Shelf_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters as well as an operator
    ''' to specify the type of criteria.
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    ''' <param name="QueryOption">The operator to use for the criteria.</param>
    Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The codes are tested in order. An empty QueryOption is caught by the "E" test below
            ' and gives a case-sensitive equals. A QueryOption of Nothing compares equal to
            ' String.Empty under Visual Basic string comparison, so it takes the same path. Codes
            ' are matched exactly, so "c" or " E" match nothing. Any code other than C, E, SW, EW
            ' or ENC adds no criteria and raises no error.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the one branch without the trailing True, so only "E" and the empty
                ' option compare with case.
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only the "ENC" code reaches this branch, because an empty option was already
                ' taken by the "E" test above. Swapping the two tests would change what an empty
                ' option means.
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Inls Somewhere in this list criteria to the where clause on the Shelf_Life_TX column,
    ''' using a list of strings of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="values">A list of values to use for the "in" part of the in list.</param>
    Public Sub SetWhere_Shelf_Life_TX_IN_List(ByVal values As List(Of String))
        ' The same rules apply as for the other IN lists: Nothing throws, and an empty list adds
        ' nothing.
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Shelf_Life_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the Shelf_Life_TX column.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the Shelf_Life_TX column.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the Product_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a contains criteria to the where clause for the Product_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria to the where clause for the Product_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria to the where clause for the Product_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an equals with no case sensitivity criteria to the where clause for the Product_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a criteria to the where clause for the Product_Life_TX column,
    ''' using a string of A-Za-z-+@#_(). characters as well as an operator
    ''' to specify the type of criteria.
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    ''' <param name="QueryOption">The operator to use for the criteria.</param>
    Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The dispatch order and rules are the same as in SetWhere_Shelf_Life_TX, including
            ' which branch an empty option reaches.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Inls Somewhere in this list criteria to the where clause on the Product_Life_TX column,
    ''' using a list of strings of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="values">A list of values to use for the "in" part of the in list.</param>
    Public Sub SetWhere_Product_Life_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Product_Life_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the Product_Life_TX column.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the Product_Life_TX column.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the Dept_Num_ID column,
    ''' using a valid numeric value for this field.
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)
        ' Zero counts as no filter. "0" or "0.00" adds nothing, so a Dept_Num_ID of zero cannot be
        ' matched through this method, though the GreaterThan variant accepts zero. CDbl is used
        ' only for that zero test, and CDec converts the value that is sent. Input that IsNumeric
        ' accepts but that lies outside Decimal's range, such as "1E30", passes the test and then
        ' throws OverflowException from CDec.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Greater Than criteria on Dept_Num_ID to the where clause.
    ''' </summary>
    ''' <param name="value">A value to pass to the criteria.</param>
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string is sent here, not a Decimal as in Equals, and zero is allowed.
            m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Inls Somewhere in this list criteria to the where clause on the Dept_Num_ID column,
    ''' using a list of strings of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="values">A list of values to use for the "in" part of the in list.</param>
    Public Sub SetWhere_Dept_Num_ID_IN_List(ByVal values As List(Of String))
        ' The items are passed as strings, so numeric form is not checked for this Decimal column.
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Dept_Num_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the Dept_Num_ID column.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the Dept_Num_ID column.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the Target_Margin_NR column,
    ''' using a valid numeric value for this field.
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Target_Margin_NR_Equals(ByVal value As String)
        ' The same zero-means-no-filter rule applies as for Dept_Num_ID. Values beyond Decimal's
        ' range throw OverflowException from CDec after passing IsNumeric and CDbl.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Target_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Greater Than criteria on Target_Margin_NR to the where clause.
    ''' </summary>
    ''' <param name="value">A value to pass to the criteria.</param>
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string is passed and zero is accepted, unlike in the Equals method above.
            m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Inls Somewhere in this list criteria to the where clause on the Target_Margin_NR column,
    ''' using a list of strings of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="values">A list of values to use for the "in" part of the in list.</param>
    Public Sub SetWhere_Target_Margin_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Target_Margin_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the Target_Margin_NR column.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the Target_Margin_NR column.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the Label_Format_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Label_Format_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a contains criteria to the where clause for the Label_Format_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Label_Format_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria to the where clause for the Label_Format_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Label_Format_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria to the where clause for the Label_Format_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Label_Format_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an equals with no case sensitivity criteria to the where clause for the Label_Format_TX column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Label_Format_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a criteria to the where clause for the Label_Format_TX column,
    ''' using a string of A-Za-z-+@#_(). characters as well as an operator
    ''' to specify the type of criteria.
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    ''' <param name="QueryOption">The operator to use for the criteria.</param>
    Public Sub SetWhere_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The dispatch order is the same as for the other string columns: "E" and the empty
            ' option give a case-sensitive equals, and unknown codes add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Inls Somewhere in this list criteria to the where clause on the Label_Format_TX column,
    ''' using a list of strings of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="values">A list of values to use for the "in" part of the in list.</param>
    Public Sub SetWhere_Label_Format_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Label_Format_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the Label_Format_TX column.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the Label_Format_TX column.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the Force_Tare_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Tare_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input is skipped, and anything else is passed untrimmed with a case-sensitive
            ' match.
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a contains criteria to the where clause for the Force_Tare_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Tare_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria to the where clause for the Force_Tare_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Tare_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria to the where clause for the Force_Tare_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Tare_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an equals with no case sensitivity criteria to the where clause for the Force_Tare_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a criteria to the where clause for the Force_Tare_YN column,
    ''' using a string of A-Za-z-+@#_(). characters as well as an operator
    ''' to specify the type of criteria.
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    ''' <param name="QueryOption">The operator to use for the criteria.</param>
    Public Sub SetWhere_Force_Tare_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Inls Somewhere in this list criteria to the where clause on the Force_Tare_YN column,
    ''' using a list of strings of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="values">A list of values to use for the "in" part of the in list.</param>
    Public Sub SetWhere_Force_Tare_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Force_Tare_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the Force_Tare_YN column.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the Force_Tare_YN column.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the Tax_Category_Code_ID column,
    ''' using a valid numeric value for this field.
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Tax_Category_Code_ID_Equals(ByVal value As String)
        ' Zero adds no criteria here, as in the other numeric Equals methods. An out-of-range
        ' value throws OverflowException from CDec.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax_Category_Code_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Greater Than criteria on Tax_Category_Code_ID to the where clause.
    ''' </summary>
    ''' <param name="value">A value to pass to the criteria.</param>
    Public Sub SetWhere_Tax_Category_Code_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The unconverted string is sent, and zero is accepted.
            m_DataQuery.AddCriteria("Tax_Category_Code_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Inls Somewhere in this list criteria to the where clause on the Tax_Category_Code_ID column,
    ''' using a list of strings of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="values">A list of values to use for the "in" part of the in list.</param>
    Public Sub SetWhere_Tax_Category_Code_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Tax_Category_Code_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the Tax_Category_Code_ID column.
    ''' </summary>
    Public Sub SetWhere_Tax_Category_Code_ID_IsNull()
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the Tax_Category_Code_ID column.
    ''' </summary>
    Public Sub SetWhere_Tax_Category_Code_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the Ref_Tax_CD column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Ref_Tax_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a contains criteria to the where clause for the Ref_Tax_CD column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Ref_Tax_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria to the where clause for the Ref_Tax_CD column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Ref_Tax_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria to the where clause for the Ref_Tax_CD column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Ref_Tax_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.Endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an equals with no case sensitivity criteria to the where clause for the Ref_Tax_CD column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Ref_Tax_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a criteria to the where clause for the Ref_Tax_CD column,
    ''' using a string of A-Za-z-+@#_(). characters as well as an operator
    ''' to specify the type of criteria.
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    ''' <param name="QueryOption">The operator to use for the criteria.</param>
    Public Sub SetWhere_Ref_Tax_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.Endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Inls Somewhere in this list criteria to the where clause on the Ref_Tax_CD column,
    ''' using a list of strings of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="values">A list of values to use for the "in" part of the in list.</param>
    Public Sub SetWhere_Ref_Tax_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Ref_Tax_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the Ref_Tax_CD column.
    ''' </summary>
    Public Sub SetWhere_Ref_Tax_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Tax_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the Ref_Tax_CD column.
    ''' </summary>
    Public Sub SetWhere_Ref_Tax_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Tax_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the PriceChange_DT column,
    ''' using a valid date value for startdate and enddate.
    ''' </summary>
    ''' <param name="value">The date to use for the criteria.</param>
    Public Sub SetWhere_PriceChange_DT_Equals(ByVal value As String)
        ' IsDate and CDate parse with the current culture, so the same string can give different
        ' dates on machines with different settings. Unparseable input adds nothing. TruncDate is
        ' not set on this path, unlike in SetWhere_PriceChange_DT_DateTrunc.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("PriceChange_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a range criteria for query range criteria
    ''' to the where clause for the PriceChange_DT column,
    ''' using valid date values for startdate and enddate. datatype is DateTime.
    ''' </summary>
    ''' <param name="StartValue">the start date.</param>
    ''' <param name="EndValue">the enddate.</param>
    Public Sub SetWhere_PriceChange_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This shorter overload always passes True for TruncDateField.
        SetWhere_PriceChange_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Adds a range criteria for query range criteria
    ''' to the where clause for the PriceChange_DT column,
    ''' using valid date values for startdate and enddate. datatype is DateTime.
    ''' </summary>
    ''' <param name="StartValue">the start date.</param>
    ''' <param name="EndValue">the enddate.</param>
    ''' <param name="TruncDateField">whether or not to trunc the date field.</param>
    Public Sub SetWhere_PriceChange_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start value decides whether anything is added. A blank or unparseable start adds no
        ' criteria, even when EndValue is a valid date.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' in the case StartValue and EndValue Are Dates add a Between critieria
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "PriceChange_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
                ' in the case of only a valid start date use an equals criteria for the startdate.
            ElseIf IsDate(StartValue) Then
                ' An end value that is present but not a date is dropped silently here. The
                ' intended range then becomes a match on the start date alone.
                With m_DataQuery.NewQueryCriteria
                    .colname = "PriceChange_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a range criteria for query range criteria
    ''' to the where clause for the PriceChange_DT column,
    ''' using valid date values for startdate and enddate. datatype is DateTime.
    ''' Sets TruncDate to true.
    ''' </summary>
    ''' <param name="value">the start date.</param>
    Public Sub SetWhere_PriceChange_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' This gives the same criteria as the single-date branch of the range method called
            ' with TruncDateField set to True.
            With m_DataQuery.NewQueryCriteria
                .colname = "PriceChange_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a GreaterThan criteria to the where clause for the PriceChange_DT column,
    ''' using a valid date value for startdate and enddate. datatype is DateTime.
    ''' </summary>
    ''' <param name="value">the start date.</param>
    Public Sub SetWhere_PriceChange_DT_GreaterThan(ByVal value As Date)
        ' The parameter is a Date, so no parsing or blank check applies, and an unassigned Date is
        ' sent as it is.
        m_DataQuery.AddCriteria("PriceChange_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a LessThan criteria to the where clause for the PriceChange_DT column,
    ''' using a valid date value for startdate and enddate. datatype is DateTime.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_LessThan(ByVal value As Date)
        ' Nothing is validated here either. A range built from this call and the GreaterThan call
        ' is not checked for order.
        m_DataQuery.AddCriteria("PriceChange_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a Is Null criteria to the where clause for the PriceChange_DT column.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_IsNull()
        ' String.Empty fills the value slot for the null test, with the DateTime data type kept
        ' for the column.
        m_DataQuery.AddCriteria("PriceChange_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a Is Not Null criteria to the where clause for the PriceChange_DT column.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_IsNotNull()
        m_DataQuery.AddCriteria("PriceChange_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equals criteria to the where clause for the Force_Shelf_Life_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Shelf_Life_YN_Equals(ByVal value As String)
        ' The same rules apply as for the other string columns: blank input is skipped, and the
        ' rest is passed untrimmed with a case-sensitive match.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a contains criteria to the where clause for the Force_Shelf_Life_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Shelf_Life_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True makes this match ignore case, as in the other Contains methods.
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria to the where clause for the Force_Shelf_Life_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Shelf_Life_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria to the where clause for the Force_Shelf_Life_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Shelf_Life_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an equals with no case sensitivity criteria to the where clause for the Force_Shelf_Life_YN column,
    ''' using a string of A-Za-z-+@#_(). characters
    ''' </summary>
    ''' <param name="value">The value to use for the criteria.</param>
    Public Sub SetWhere_Force_Shelf_Life_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from Equals only by the case-insensitive flag.
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


End Class
