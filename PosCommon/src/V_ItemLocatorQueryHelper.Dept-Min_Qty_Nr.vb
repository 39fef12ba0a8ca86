' Builds filter conditions for an item-locator query, one column at a time: department, category,
' sub-category, regular price, amount, last price-change date, UPC, AutoSku, vendor ID, vendor
' part number and minimum quantity. Each public method checks its input and, if it passes, either
' calls AddCriteria on the inherited m_DataQuery or fills in a criteria object returned by
' NewQueryCriteria. Nothing here clears earlier criteria, so a caller combines filters by calling
' several setters before the query runs. Text columns get equals, contains, starts-with, ends-with
' and no-case-equals forms plus a dispatcher keyed by an option code. Numeric and date columns
' take strings, parse them, and add typed values.
Imports GalriVik

Partial Public Class V_ItemLocatorQueryHelper
    Inherits BaseQueryHelper

#Region " --- Column: Dept --- "
    ''' <summary>
    ''' Chooses the match form from a short code: "C" contains, "E" or empty plain equals, "SW"
    ''' starts-with, "EW" ends-with, "ENC" equals with the extra True flag. Any other code adds
    ''' nothing. For example, ("Toys", "SW") adds a STARTSWITH criterion on Dept, and ("Toys", "X")
    ''' leaves the query unchanged. VB string "=" treats a Nothing option as empty, so Nothing also
    ''' takes the plain-equals branch.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing value adds no filter, so an unfilled search field has no effect.
        If value IsNot Nothing Then
            ' Trim is used only for this test; the untrimmed value is what gets stored, so "  Toys
            ' " is matched with its spaces. A whitespace-only value is skipped.
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.CONTAINS, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Plain equality is the only branch that omits the trailing True argument to
                    ' AddCriteria.
                    m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.STARTSWITH, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.ENDSWITH, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' The empty option never gets here, because the "E" test above already matched
                    ' it; only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other setters, this one does not call AddCriteria. It sets the column, the
    ''' InQuery operator and the list on the object that NewQueryCriteria returns, going through the
    ''' DataQuery property rather than the m_DataQuery field. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
        ' Count is read directly, so the list argument must not be Nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Dept"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no value: the ISNULL operator alone defines the test, and the empty string fills the
    ''' value parameter.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' The counterpart of SetWhere_Dept_IsNull; it keeps rows where Dept has a value.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: Category --- "
    ''' <summary>
    ''' Exact match on Category. Like every text setter here, it ignores Nothing and whitespace-only
    ''' input.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Substring match. It passes True as the last AddCriteria argument, as the starts-with,
    ''' ends-with and no-case forms also do.
    ''' </summary>
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.CONTAINS, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Category, for example "Elec" for values that begin with those letters.
    ''' </summary>
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.STARTSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Category. It has the same null and blank guard as the other text setters.
    ''' </summary>
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.ENDSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Category_Equals only by the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same code table as SetWhere_Dept: "C", "E" or empty, "SW", "EW", "ENC". Each branch makes
    ''' the same call as the matching single-purpose Category setter above, and an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.CONTAINS, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.STARTSWITH, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.ENDSWITH, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Only reached with "ENC", since an empty code is taken by the "E" branch
                    ' first.
                    m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criteria object through NewQueryCriteria instead of AddCriteria. The list
    ''' values stay strings, and an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Category"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows whose Category is null. No value is needed.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Keeps rows whose Category is not null.
    ''' </summary>
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: Sub_Category --- "
    ''' <summary>
    ''' Exact match on Sub_Category, with no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.CONTAINS, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.STARTSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.ENDSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Sub_Category_Equals plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Sub_Category using the same code table as the Dept and Category dispatchers.
    ''' For example, ("bolt", "C") adds a CONTAINS criterion.
    ''' </summary>
    Public Sub SetWhere_Sub_Category(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.CONTAINS, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.STARTSWITH, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.ENDSWITH, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Reached only by "ENC"; the empty code was already handled as plain equals.
                    m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills a criteria object with column, InQuery operator and the string list. An empty list
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Sub_Category"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IsNull()
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: Reg_Price_NR --- "
    ''' <summary>
    ''' Three gates must pass before anything is added: a non-blank value, IsNumeric, and a nonzero
    ''' CDbl. Zero therefore means "no filter": "0" or "0.00" adds nothing, while "12.50" adds
    ''' Reg_Price_NR = 12.5 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' IsNumeric runs before any conversion, so text such as "abc" is dropped quietly
                ' instead of making CDbl or CDec throw.
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        ' CDec stores the value as a Decimal, matching the "Decimal" type name,
                        ' rather than the Double used for the zero test.
                        m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, there is no zero check and the original string is passed instead of
    ''' a converted Decimal. "0" is accepted and yields Reg_Price_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery criteria on a numeric column. The list elements stay strings, with no numeric check.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Reg_Price_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Reg_Price_NR, typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Reg_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: Amnt_NR --- "
    ''' <summary>
    ''' Same gates as the price Equals: non-blank, numeric, nonzero. For example, "5" adds Amnt_NR =
    ''' 5D and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Amnt_NR &gt; value with the raw string. Zero is allowed here.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on Amnt_NR from a string list. An empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Amnt_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Amnt_NR.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Amnt_NR.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: Last_Price_Change_DT --- "
    ''' <summary>
    ''' IsDate and CDate parse with the current culture's date rules. This plain equality sets no
    ''' TruncDate, unlike the DateTrunc and Range forms.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("Last_Price_Change_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload; it forwards with TruncDateField = True, so callers get truncated
    ''' comparison unless they use the three-argument form.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Last_Price_Change_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Both strings are valid dates: adds BETWEEN start and end. Only the start is valid: adds
    ''' equality on the start and ignores EndValue. An invalid or blank start adds nothing, even if
    ''' EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' AndAlso skips the end check when the start fails. IsDate returns False for a
                ' Nothing EndValue, so a Nothing end falls through to the single-date branch.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    criteria.colname = "Last_Price_Change_DT"
                    criteria.value = CDate(StartValue)
                    criteria.Endvalue = CDate(EndValue)
                    criteria.op = DataqueryOps.BETWEEN
                    ' The caller's flag is copied onto the criteria object for the BETWEEN case.
                    criteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    criteria.colname = "Last_Price_Change_DT"
                    criteria.value = CDate(StartValue)
                    criteria.op = DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    ' DataType is set explicitly on this path, because the criteria object is
                    ' filled field by field rather than through AddCriteria.
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the single-date branch of the Range method, but TruncDate is always True.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    criteria.colname = "Last_Price_Change_DT"
                    criteria.value = CDate(value)
                    criteria.op = DataqueryOps._Equals
                    criteria.TruncDate = True
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date directly, so no parsing or blank check runs; every call adds a strict
    ''' greater-than criterion.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Price_Change_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Strict less-than on a Date argument. Combined with the GreaterThan setter, it gives an open
    ''' interval.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Price_Change_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Last_Price_Change_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Price_Change_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Last_Price_Change_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Price_Change_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: UPC --- "
    ''' <summary>
    ''' UPC is matched as text, so leading zeros in the input are kept.
    ''' </summary>
    Public Sub SetWhere_UPC_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Substring match on UPC.
    ''' </summary>
    Public Sub SetWhere_UPC_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.CONTAINS, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on UPC.
    ''' </summary>
    Public Sub SetWhere_UPC_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.STARTSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on UPC, for example the last digits of a code.
    ''' </summary>
    Public Sub SetWhere_UPC_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.ENDSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' UPC equality with the extra True flag.
    ''' </summary>
    Public Sub SetWhere_UPC_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' UPC dispatcher, with the same code table as the other text dispatchers. An unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_UPC(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.CONTAINS, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.STARTSWITH, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.ENDSWITH, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on UPC from a string list. An empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_UPC_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "UPC"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on UPC.
    ''' </summary>
    Public Sub SetWhere_UPC_IsNull()
        m_DataQuery.AddCriteria("UPC", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on UPC.
    ''' </summary>
    Public Sub SetWhere_UPC_IsNotNull()
        m_DataQuery.AddCriteria("UPC", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: AutoSku --- "
    ''' <summary>
    ''' Exact text match on AutoSku.
    ''' </summary>
    Public Sub SetWhere_AutoSku_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Substring match on AutoSku.
    ''' </summary>
    Public Sub SetWhere_AutoSku_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.CONTAINS, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on AutoSku.
    ''' </summary>
    Public Sub SetWhere_AutoSku_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.STARTSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on AutoSku.
    ''' </summary>
    Public Sub SetWhere_AutoSku_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.ENDSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' AutoSku equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_AutoSku_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' AutoSku dispatcher using the "C", "E" or empty, "SW", "EW", "ENC" codes.
    ''' </summary>
    Public Sub SetWhere_AutoSku(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.CONTAINS, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.STARTSWITH, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.ENDSWITH, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Reached only by "ENC".
                    m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on AutoSku from a string list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_AutoSku_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "AutoSku"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on AutoSku.
    ''' </summary>
    Public Sub SetWhere_AutoSku_IsNull()
        m_DataQuery.AddCriteria("AutoSku", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on AutoSku.
    ''' </summary>
    Public Sub SetWhere_AutoSku_IsNotNull()
        m_DataQuery.AddCriteria("AutoSku", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: Vendor_ID --- "
    ''' <summary>
    ''' Numeric equality on Vendor_ID. A zero or non-numeric value adds nothing; "42" adds Vendor_ID
    ''' = 42 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the raw string with the "Decimal" type name. Zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on Vendor_ID. The list entries are not checked for numeric form.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Vendor_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: Vendor_Part_No --- "
    ''' <summary>
    ''' Exact text match on Vendor_Part_No.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Vendor_Part_No.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.CONTAINS, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Vendor_Part_No.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.STARTSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Vendor_Part_No.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.ENDSWITH, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Vendor_Part_No equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Vendor_Part_No dispatcher, with the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.CONTAINS, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.STARTSWITH, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps.ENDSWITH, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Reached only by "ENC".
                    m_DataQuery.AddCriteria("Vendor_Part_No", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on Vendor_Part_No from a string list. An empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Vendor_Part_No"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Vendor_Part_No.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_IsNull()
        m_DataQuery.AddCriteria("Vendor_Part_No", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_Part_No.
    ''' </summary>
    Public Sub SetWhere_Vendor_Part_No_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Part_No", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region " --- Column: Min_Qty_Nr --- "
    ''' <summary>
    ''' Numeric equality on Min_Qty_Nr. Because of the nonzero gate, this setter cannot produce a
    ''' Min_Qty_Nr = 0 filter: "0" adds nothing, while "3" adds Min_Qty_Nr = 3D.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_Nr_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        m_DataQuery.AddCriteria("Min_Qty_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than with the raw string. "0" is accepted, giving Min_Qty_Nr &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_Nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Min_Qty_Nr", value, "Decimal", DataqueryOps.GREATERTHAN)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery on Min_Qty_Nr from a string list, built through NewQueryCriteria. An empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_Nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Min_Qty_Nr"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

#End Region

End Class
