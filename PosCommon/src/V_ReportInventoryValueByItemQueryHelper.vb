' Adds filter conditions to the inherited m_DataQuery, with one group of SetWhere_ methods for
' each column name, from Item_ID through Vendor_ID. Numeric columns get Equals, GreaterThan,
' IN-list, IsNull and IsNotNull setters tagged "Decimal". Text columns get Equals, Contains,
' StartsWith, EndsWith, a no-case equals, a dispatcher driven by a short option code, and the same
' IN-list and null setters, all tagged "String". Every single-value setter does nothing for null
' or blank input, so a blank input simply leaves that filter out. Criteria pile up on the shared
' m_DataQuery in call order, and nothing in this class clears or runs the query.
Imports GalriVik

''' <summary>
''' Holds no state of its own. Every method writes into m_DataQuery from BaseQueryHelper, so the
''' filters set on one instance build up one query.
''' </summary>
Public Class V_ReportInventoryValueByItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Does no work of its own. Filters appear only through the SetWhere_ calls that follow.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Null, blank, non-numeric and zero input all mean no filter. So "0" or "0.00" adds nothing,
    ''' while "42" adds Item_ID = 42.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        ' The AndAlso order matters. Trim runs only on a non-null value, and the String-to-number
        ' comparison with 0 runs only after IsNumeric has passed, so text such as "abc" never
        ' reaches a conversion that would throw.
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            ' The value is converted with CDec before it is handed over, to match the "Decimal"
            ' tag, so "42" arrives as 42D.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant, this one has no zero check. "0" adds Item_ID &gt; 0, and negative
    ''' text such as "-1" is accepted as well.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            ' The raw string is passed with the "Decimal" tag. The Equals setter, by contrast,
            ' converts with CDec first.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing, because Count is read before anything else. An empty list is the
    ''' only input that is skipped.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The fields are set one by one on the object that DataQuery.NewQueryCriteria returns,
            ' instead of going through AddCriteria as the single-value setters do.
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Item_ID"
            criteria.op = DataqueryOps.InQuery
            ' The caller's strings are assigned as they are, with no numeric check. Blank entries
            ' inside the list are not filtered out either.
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and adds the criterion every time it is called. String.Empty fills the value
    ''' argument because a null test has no comparison value.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The counterpart of SetWhere_Item_ID_IsNull. Calling both on one instance adds both criteria,
    ''' since neither setter looks at what m_DataQuery already holds.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Uses the same gate as the Item_ID version. "7" adds Category_ID = 7D, while "", "   ", "x7"
    ''' and "0" are all ignored.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes "5" through as text with the "Decimal" tag, giving Category_ID &gt; 5. Blank or
    ''' non-numeric input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A non-empty list gets a criteria object with the column Category_ID, the InQuery operator
    ''' and the caller's strings as static values. An empty list builds no object.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Category_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Needs no argument. The "Decimal" tag is kept even though String.Empty is the value passed.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input counts as blank. A value that passes the check is sent untrimmed, so "
    ''' bolt " is compared with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the extra AddCriteria argument, as do the StartsWith, EndsWith and
    ''' EqualsNoCase setters. Plain Equals is the only string matcher here that leaves it out.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Has the same guard and the same True argument as Contains. Only the DataqueryOps value
    ''' differs.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' "ter" adds an EndsWith criterion on Name_TX. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to SetWhere_Name_TX_Equals except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps an option code to one matcher. "C" means Contains, "E" or empty means Equals, "SW"
    ''' StartsWith, "EW" EndsWith, and "ENC" Equals with the True flag. For example, ("bolt", "SW")
    ''' adds a StartsWith criterion, while ("bolt", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            ' The branches are tested top to bottom and the first match wins. A QueryOption of
            ' Nothing compares equal to String.Empty in Visual Basic, so it takes the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The strings are stored as given. Unlike the single-value setters, there is no blank check on
    ''' the entries.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the criterion on every call, with String.Empty as a placeholder value and the "String"
    ''' tag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The comparison with 0 sets a String against an Integer, so Visual Basic converts the text to
    ''' a number first. That makes "0.0" and "000" count as zero, and both are skipped.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            ' Only numeric, non-zero text gets here, so CDec does not fail on the value.
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A fractional string such as "2.5" is accepted and passed on unchanged, giving Mfg_ID &gt;
    ''' 2.5.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' values must be a list instance. An empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Mfg_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Like the other null tests, this adds the criterion without any condition.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Although the column name ends in _CD, it is handled as a number. Text codes fail IsNumeric
    ''' and add nothing, and "0" is ignored like on the ID columns.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Only IsNumeric guards this call. "3" gives Ref_Unit_CD &gt; 3.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The list entries stay strings, even though the single-value setters for this column use the
    ''' "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Unit_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Pairs with SetWhere_Ref_Unit_CD_IsNotNull. Neither takes a value.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Passes no fifth argument, so the match uses whatever default AddCriteria applies. Compare
    ''' SetWhere_Size_TX_EqualsNoCase, which passes True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "  M  " passes the blank check and is searched for with its surrounding spaces, because only
    ''' the test uses Trim.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Has the same guard as the other Size_TX text matchers. Only the DataqueryOps value changes.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Size_TX_Equals only by the True argument.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Each call adds at most one criterion. Calling it twice with different codes leaves two
    ''' Size_TX criteria on m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_Size_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing. A list that is Nothing fails on Count.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Size_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The "String" tag matches the text matchers for Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Blank or null input is skipped, and "Slim" adds a Style_TX equality criterion with no extra
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True, like every Style_TX matcher except plain Equals.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Codes are compared as whole strings, so " C" or "C " matches no branch and the call adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the IN criteria object only when the list holds at least one entry.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Style_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Needs no input, and String.Empty is only a placeholder.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "15" adds Sub_Category_ID = 15D. "0", "", and non-numeric text leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is allowed here, so "0" gives Sub_Category_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' values must be non-null. Entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Sub_Category_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Has no guard, so every call adds the null test.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Follows the same rules as the other numeric Equals setters. For example, "3" becomes Dept_ID
    ''' = 3D, and "0" means no filter.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric text, zero included, and passes it on as a string.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Sets the column Dept_ID and the InQuery operator on a new criteria object.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Dept_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The "Decimal" tag is carried even for this value-less test.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Category is a separate text column from Category_ID. These setters use the "String" tag and
    ''' skip any numeric check, so "12" here is matched as text.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "tool" adds a Contains criterion on Category with the True argument.
    ''' </summary>
    Public Sub SetWhere_Category_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Category_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Category_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The only difference from SetWhere_Category_Equals is the True argument.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' ("Hardware", "") adds plain Equals, ("Hardware", "ENC") adds Equals with True, and an
    ''' unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is skipped, and non-empty lists are taken as they are.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Category"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Checks the text column Category, not Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Dept is the text counterpart of Dept_ID. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True, as the other non-exact Dept matchers do.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The order of the branches decides the outcome. The first matching code wins, and codes
    ''' outside C, E, SW, EW and ENC add nothing.
    ''' </summary>
    Public Sub SetWhere_Dept(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a Dept IN criteria object from the given strings when the list is not empty.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Dept"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on the text column Dept every time it is called.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because zero means no filter, an amount of exactly 0 cannot be requested here. "0" adds
    ''' nothing, while "19.99" adds Amnt_NR = 19.99D.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "100" keeps rows whose Amnt_NR exceeds 100. This class has no less-than setter to pair with
    ''' it.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The amounts in the list stay text. No IsNumeric check runs on them.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Amnt_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Needs no value and uses the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Negative quantities such as "-3" pass both IsNumeric and the non-zero test, so they add
    ''' Qty_Nr = -3D.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Qty_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Because this gate accepts zero, "0" adds Qty_Nr &gt; 0, which leaves out rows with a
    ''' quantity of zero or less.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_Nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' values must be a non-null list. An empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Qty_Nr"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Qty_Nr on every call.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IsNull()
        m_DataQuery.AddCriteria("Qty_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sub_Category is the text counterpart of Sub_Category_ID and takes no numeric check.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "bolt" adds a Contains criterion on Sub_Category with the True argument.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' A QueryOption of Nothing acts like "E" and adds plain Equals. "EW" adds EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Sub_Category(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Skips an empty list. Otherwise the strings become the static IN values.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Sub_Category"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Placeholder value String.Empty, "String" tag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IsNull()
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sub_Category_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Blank input is ignored. "Each" adds Unit_Name_TX equal to "Each" with no extra flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sends the value untrimmed, with True as the extra argument.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other dispatchers. An unknown code quietly adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets up the Unit_Name_TX IN criteria object only for a non-empty list.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Unit_Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on every call.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "2" adds Warehouse_ID = 2D. Zero, blank and non-numeric input add nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The text is passed raw with the "Decimal" tag. "0" is allowed.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A non-empty list gets a criteria object with the column Warehouse_ID and the InQuery
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Warehouse_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Needs no input. The "Decimal" tag goes with String.Empty.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Warehouse_Name_TX is the text counterpart of Warehouse_ID. Only null or blank input is
    ''' rejected.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' " Main" keeps its leading space in the Contains criterion.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' ("Main", "C") adds Contains with True. ("Main", "E") adds plain Equals.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empty lists are skipped, and list entries are not checked for blanks.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Warehouse_Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on every call.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Every call in this group uses the column name Mfg_Name_Tx, with a lowercase x, and the
    ''' string is passed to m_DataQuery exactly as written.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_Tx_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Has the same guard as the other text matchers, and passes True.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_Tx_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Name_Tx_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Name_Tx_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Name_Tx_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Each call adds at most one Mfg_Name_Tx criterion, chosen by the code.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_Tx(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing. Count is its only check.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_Tx_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Mfg_Name_Tx"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Needs no value.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("Mfg_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC_TX uses the "String" tag and gets no IsNumeric check, so a code such as "012345" is
    ''' passed unchanged with its leading zero.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A partial code such as "2345" adds a Contains criterion with the True argument.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' A few trailing digits, for example "345", add one EndsWith criterion on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' ("012345", "") adds plain Equals. ("0123", "SW") adds StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The UPC strings are stored as given, so leading zeros survive here too.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "UPC_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on every call.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "88" adds Vendor_ID = 88D. "0", blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Only IsNumeric guards this call, so "0" gives Vendor_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim <> String.Empty AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A non-empty list gets a Vendor_ID IN criteria object built from the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Vendor_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Needs no value. Calling it together with the IsNotNull setter leaves both criteria in place.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

End Class
